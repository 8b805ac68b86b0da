using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using GALDALOR.Instruments.Common;

namespace GALDALOR.Instruments.LED
{
	/// <summary>
	/// A collection of <see cref="Segment" /> objects.  By default, every <see cref="LED" /> contains at least one segment.  This collection allows the number of segments on an LED to be changed at design time and at run time.  It also provides methods to search for a <see cref="Segment" /> by its name and index.
	/// </summary>
	/// <seealso cref="Segment" />
	/// <seealso cref="LED" />
	/// <seealso cref="Count" />
	/// <seealso cref="this" />
	public class SegmentCollection : GALDALOR.Instruments.Common.BaseCollection
	{
		/// <summary>
		/// Pixel step between segments, rounded, from the last paint.
		/// </summary>
		int _stepValue;
		float oWidthS, oHeightS;

        internal SegmentCollection(IBaseControl basecontrol)
            : base(basecontrol)
        {
            _name = "LED";
            _rootChildName = "LED";
        }
		
        internal int GetIndex(string name)
		{
			for (int i = 0; i < Count; i++)
				if (this[i].GetName() == name)
					return i;
			return -1;
		}

		/// <summary>
		/// Update the <see cref="StyleID" /> property of an existing <see cref="Segment" />.
		/// </summary>
		/// <param name="idx">The index of the <see cref="Segment" /> to be updated.</param>
		/// <param name="styleID">New style index.</param>
		/// <seealso cref="Segment" />
		/// <seealso cref="Segment.StyleID" />
		/// <seealso cref="this" />
		public void UpdateItem(int idx, string styleID)
		{
			try
			{
				Segment t = this[idx];
				t.StyleID = styleID;
			}
			catch (Exception e)
			{
				System.Windows.Forms.MessageBox.Show(e.ToString());
			}
		}

        private bool NameFound(string name)
        {
            bool retval = false;
            foreach (Segment ls in _list)
                if (ls.GetName() == name)
                {
                    retval = true;
                    break;
                }
            return retval;
        }
		
        /// <summary>
        /// Returns the name unchanged if free; otherwise strips trailing digits and appends 1, 2,
        /// ... until unused, so "LED3" becomes "LED1" if that is free.
        /// </summary>
        internal string GetUniqueName(string requestedName)
        {
            if (!NameFound(requestedName))
                return requestedName;
            
            string chars = "0123456789";
            string root = requestedName;
            root = root.TrimEnd(chars.ToCharArray());
            string retval;
            int i = 1;
            do
            {
                retval = root + i;
                i++;
            }
            while (NameFound(retval));
            return retval;
        }

		/// <summary>
		/// Creates a new <see cref="Segment" /> instance and adds it to the <b>SegmentCollection</b>.
		/// </summary>
		/// <seealso cref="Segment" />
		/// <seealso cref="LED.Resize" />
		[Description("Creates a new Segment instance and adds it to the SegmentCollection.")]
		public Segment Create()
		{
			Segment newobject = new Segment(_control, this);
            newobject.PutName(GetUniqueName(newobject.GetName()));
			int x = _list.Add(newobject);
			// Segments at index 2 and above copy settings from the previous segment.
			if (x > 1)
				((Segment)_list[x]).Initialize((Segment)_list[x-1]);
			if (_dialog != null)
				_dialog.RefreshPropGrid();
			StaticUpdate();
			return newobject;
		}

		/// <summary>
		/// Gets an existing <see cref="Segment" /> object in the <b>SegmentCollection</b>.
		/// </summary>
		/// <param name="Index">The index or name to return.  The index may be a numeric type (Item, integer, etc..) or a System.String.</param>
		/// <seealso cref="SegmentCollection"/>
		/// <seealso cref="Segment"/>
		/// <seealso cref="Count"/>
		/// <seealso cref="Add(object)"/>
		[Description("Gets an existing Segment object in the SegmentCollection.")]
		new public Segment this[object Index]
		{
			get	{ return (Segment)base.Find(Index); }
		}

		/// <summary>
		/// The number of objects in the collection.
		/// </summary>
		/// <seealso cref="SegmentCollection" />
		/// <seealso cref="Segment" />
		/// <seealso cref="LED.Resize" />
		[Description("The number of objects in the collection.")]
		public int Count
		{
			get { return _list.Count; }
			set
			{
				// Quick property validation...
				if (value < 1)
					return;
				if (((LED)_control).Mode == LEDMode.Word)
				{
					// Word mode caps at 32 segments, one per bit; bar mode caps at 100.
					if (value > 32)
						value = 32;
				}
				else
					if (value > 100)
						value = 100;

				if (value > _list.Count)
				{
					for (int i = _list.Count; i < value; i++)
						TreeInsertNew();
				}
				else
				{
					// Removes from the end, one per surplus segment, keeping the first segments.
					for (int i = _list.Count, j = value; j < i; j++)
					{
						// Remove the node from the tree.
						if (_dialog != null)
							((IBaseObject)_list[_list.Count - 1]).GetTreeNode().Remove();
						// Remove the actual object from the collection.
						((IBaseObject)_list[_list.Count - 1]).TreeRemove();
					}
				}
				StaticUpdate();
			}
		}

		protected override int Add(object o)
		{
			if (o is Segment)
			{
				Segment newobject = (Segment)o;
                string uniqueName = GetUniqueName(newobject.GetName());
				newobject.Initialize(_control, this);
                newobject.PutName(uniqueName);
			}
			return base.Add(o);
		}

		protected override IBaseObject CreateObject()
		{
			((LED)_control).ResizeAdd();
			return Create();
		}

		protected override bool CanPaste(object pasteobject)
		{
			if(pasteobject is Segment)
				return true;
			return false;
		}

		internal float ShapeHeight { get { return oHeightS; } }
		internal float ShapeWidth { get { return oWidthS; } }
		internal int StepValue {get {return _stepValue;}}

		internal void OnPaintLEDs(Graphics g)
		{    
			// Save the matrix state.
			LED thisLED = (LED)_control;
			Background bac = thisLED.GetBackground();
			Matrix oldM = g.Transform;
			// Drawing is scaled into the background's normalised coordinates, then offset to the
			// inner rectangle.
			g.ScaleTransform(1.0f / bac.OuterRect.Width, 1.0f / bac.OuterRect.Height, MatrixOrder.Prepend);
			if (bac.InnerRect.X > 0 || bac.InnerRect.Y > 0)
				g.TranslateTransform(bac.InnerRect.X, bac.InnerRect.Y, MatrixOrder.Prepend);

			float stepx = 0;
			float stepy = 0;
			float seglength = Count;
			float ss = thisLED.Spacing;
			float oWidth = 0;
			float oHeight = 0;
			if (thisLED._currentOrientation == DisplayOrientation.Horizontal)
			{
				// Each cell is the inner width split by segment count, less spacing; e.g. width
				// 100, 4 segments, spacing 5 gives 20 wide cells on a 25 step.
				oWidth = bac.InnerRect.Width / seglength - ss;
				oHeight = bac.InnerRect.Height;
				stepx = oWidth + thisLED.Spacing;
				stepy = 0;
				_stepValue = (int)(oWidth + ss + .5f);
				// Normalised size of one cell including spacing, used for hit testing.
				oWidthS = (oWidth + ss) / bac.InnerRect.Width;
				oHeightS = oHeight / bac.InnerRect.Height;
			}
			else
			{
				oWidth = bac.InnerRect.Width;
				oHeight = bac.InnerRect.Height / seglength - ss;
				stepx = 0;
				stepy = oHeight + thisLED.Spacing;
				_stepValue = (int)(oHeight + ss + .5f);
				oWidthS = oWidth / bac.InnerRect.Width;
				oHeightS = (oHeight + ss) / bac.InnerRect.Height;
			}

			int idx = 0;
			long value = 1;
			if (thisLED.Direction == DisplayDirection.RightToLeft)
				value = (long)Math.Pow(2, (_list.Count - 1));
			int hitCount = 0;
			// OnPaint for all segments.
			foreach (Segment ledSeg in _list)
			{
				hitCount++;
				// The last segment takes up the trailing spacing so the row fills the inner
				// rectangle.
				if (hitCount == Count)
				{
					if (thisLED._currentOrientation == DisplayOrientation.Horizontal)
						oWidth += ss;
					else
						oHeight += ss;
				}
				if (thisLED.Mode == LEDMode.Bar)
				{
					// align 
					long st;
					if (thisLED.Direction == DisplayDirection.RightToLeft)
						st = _list.Count - (idx + 1);
					else
						st = idx;
					// Bar mode lights the first Value segments counted from the start side, e.g.
					// Value 3 lights three.
					if (st < thisLED.Value)
						ledSeg.OnPaintLED(g, true, oWidth, oHeight);
					else
						ledSeg.OnPaintLED(g, false, oWidth, oHeight);
				}
				else if (thisLED.Mode == LEDMode.Word)
				{
					// Word mode lights a segment when its bit is set in Value.
					if ((thisLED.Value & value) == value)
						ledSeg.OnPaintLED(g, true, oWidth, oHeight);
					else
						ledSeg.OnPaintLED(g, false, oWidth, oHeight);
					if (thisLED.Direction == DisplayDirection.LeftToRight)
						value = (value << 1);
					else
						value = (value >> 1);
				}
				idx++;
				// Prepended translation moves to the next cell in scaled coordinates; the saved
				// transform is restored after the loop.
				g.TranslateTransform(stepx, stepy, MatrixOrder.Prepend);
			}			
			// Restore matrix state.
			g.Transform = oldM;
		}
	} 
}
