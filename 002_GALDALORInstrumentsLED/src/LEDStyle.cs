/*
 * Holds the on and off rendering of one LED style as two Shape objects that share one shape type
 * but have separate colors and images. OnPaintStyle rebuilds both shapes' geometry only when the
 * shape type, the custom points or the requested size changed, then paints the active or the
 * inactive shape. While the control is initializing, image names are only cached, and
 * SetImageIndexes applies them later. Image update events switch each shape between image fill and
 * color fill. WriteXML and ReadXML persist the colors, shape type and image names against fixed
 * defaults.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Design;
using GALDALOR.Instruments.Common;

namespace GALDALOR.Instruments.LED
{
	/// <summary>
	/// An individual style in a <see cref="LEDStyleCollection" />.  Styles determine the rendering of <see cref="Segment" />s with a StyleID of the corresponding style.
	/// </summary>
	/// <seealso cref="LEDStyleCollection" />
	/// <seealso cref="Segment" />
	public class LEDStyle : BaseCollectionObject, IDisposable
	{
		/// <summary>
		/// _shape draws the off state and _activeshape the on state.
		/// </summary>
		internal Shape _shape, _activeshape;
		/// <summary>
		/// These hold the size used for the last geometry build; OnPaintStyle compares against them
		/// to skip rebuilding.
		/// </summary>
		float _lastWidth, _lastHeight;
		float[] _customShape = new float[]{0,0,0.5f,1,1,0};
		/// <summary>
		/// This starts true so that the first OnPaintStyle always builds geometry.
		/// </summary>
		bool _shapeChange = true;
        /// <summary>
        /// This is set by Initialize, so Dispose unsubscribes the handlers at most once.
        /// </summary>
        bool _connected;
        /// <summary>
        /// These are the names last given to OnImage and OffImage, kept even when the setters skip
        /// the shapes during initialization.
        /// </summary>
        string _onImage = "";
        string _offImage = "";
		LEDShapeStyle _styleLEDShape = LEDShapeStyle.Circle;

        /// <summary>
        /// This constructor creates no shapes, so _shape and _activeshape stay null until
        /// Initialize runs.
        /// </summary>
        internal LEDStyle()
        {
            _customShape = new float[] { 0, 0, 0.5f, 1, 1, 0 };
            _shapeChange = true;
            _onImage = "";
            _offImage = "";
            _styleLEDShape = LEDShapeStyle.Circle;
            PutName("Style1");
        }

        internal LEDStyle(IBaseControl basecontrol, LEDStyleCollection collection)
        {
            Initialize(basecontrol, collection);
        }
        
        internal void Initialize(IBaseControl basecontrol, LEDStyleCollection collection)
        {
            base.Initialize(basecontrol, collection);
            Name = "Style1";
            _shape = new Shape(basecontrol, collection);
            _activeshape = new Shape(basecontrol, collection);
            _activeshape.BackColor = Color.Red;
            _shape.BackColor = Color.DarkRed;
            // Both shapes report to one handler, which re-evaluates the fill of each.
            _activeshape.Image.Updated += new EventHandler(OnImageChanged);
            _shape.Image.Updated += new EventHandler(OnImageChanged);
            _connected = true;
        }

        void IDisposable.Dispose()
        {
            if (_connected)
            {
                // A fresh delegate still removes the earlier subscription, because delegates
                // compare equal when their target and method match.
                _activeshape.Image.Updated -= new EventHandler(OnImageChanged);
                _shape.Image.Updated -= new EventHandler(OnImageChanged);
                _connected = false;
            }
        }

        protected override void WriteXML(XMLPersist info)
        {
            info.AddValue("OnColor", _activeshape.BackColor, Color.Red);
            info.AddValue("OffColor", _shape.BackColor, Color.Maroon);
            info.AddValue("ShapeStyle", _styleLEDShape, LEDShapeStyle.Circle);
            info.AddValue("OffImage", _shape.Picture, "[none]");
            info.AddValue("OnImage", _activeshape.Picture, "[none]");
            base.WriteXML(info);
        }

        protected override void ReadXML(XMLPersist info)
        {
            string imagename = "[none]";
            info.GetValue("OffImage", ref imagename, "[none]");
            _shape.Picture = imagename;
            // The name is reset so the OnImage read starts from the same default as the OffImage
            // read.
            imagename = "[none]";
            info.GetValue("OnImage", ref imagename, "[none]");
            _activeshape.Picture = imagename;

            Color c = Color.Red;
            info.GetValue("OnColor", ref c, Color.Red);
            _activeshape.BackColor = c;
            c = Color.Maroon;
            info.GetValue("OffColor", ref c, Color.Maroon);
            _shape.BackColor = c;

            _styleLEDShape = (LEDShapeStyle)info.GetValue("ShapeStyle", _styleLEDShape, LEDShapeStyle.Circle);

            base.ReadXML(info);
        }

        /// <summary>
        /// Each shape uses image fill when its image resolves to an actual image, and back-color
        /// fill otherwise; StaticUpdate is called afterwards.
        /// </summary>
        void OnImageChanged(object sender, EventArgs e)
        {
            if (_shape.Image.GetImage() != null)
                _shape.FillType = FillType.Image;
            else
                _shape.FillType = FillType.BackColor;
            if (_activeshape.Image.GetImage() != null)
                _activeshape.FillType = FillType.Image;
            else
                _activeshape.FillType = FillType.BackColor;
            StaticUpdate();
        }
		/// <summary>
		/// The <see cref="Color"/> of the LED segment when in the ON or active state.  This only has meaning when an image has not been specified.
		/// </summary>
		/// <seealso cref="System.Drawing.Color" />
		/// <seealso cref="System.Drawing.SystemColors" />
		/// <seealso cref="OffColor" />
		/// <seealso cref="OnImage" />
		/// <seealso cref="OffImage" />
		[Description("The 'ON' color of the LED segment.")]
		[DefaultValue(typeof(Color), "Red")]
		[Category("Appearance")]
		public Color OnColor
		{
			get { return _activeshape.BackColor; }
			set { _activeshape.BackColor = value; StaticUpdate(); }
		}

		/// <summary>
		/// The <see cref="Color"/> of the LED segment when in the OFF or inactive state.  This only has meaning when an image has not been specified.
		/// </summary>
		/// <seealso cref="System.Drawing.Color" />
		/// <seealso cref="System.Drawing.SystemColors" />
		/// <seealso cref="OnColor" />
		/// <seealso cref="OnImage" />
		/// <seealso cref="OffImage" />
		[Description("The 'OFF' color of the LED segment.")]
		[DefaultValue(typeof(Color), "DarkRed")]
		[Category("Appearance")]
		public Color OffColor
		{
			get { return _shape.BackColor; }
			set { _shape.BackColor = value; StaticUpdate(); }
		}

		/// <summary>
		/// Passes the cached names back through the setters, which write them to the shapes once
		/// the control is not initializing, then sets each fill the same way OnImageChanged does.
		/// </summary>
		internal void SetImageIndexes()
		{
			OnImage = _onImage;
			OffImage = _offImage;
            if (_shape.Image.GetImage() != null)
                _shape.FillType = FillType.Image;
            else
                _shape.FillType = FillType.BackColor;
            if (_activeshape.Image.GetImage() != null)
                _activeshape.FillType = FillType.Image;
            else
                _activeshape.FillType = FillType.BackColor;
		}

		[Editor(typeof(IconDropDownStyle), typeof(UITypeEditor))]
		[Category("Appearance")]
		[Description("The index to the 'ON' image of the LED segment.")]
		[DefaultValue("[none]")]
		public string OnImage
		{
			get { return _activeshape.Picture; }
			set
			{
                _onImage = value;				
				// During initialization only _onImage changes, so the getter keeps returning the
				// shape's previous picture until SetImageIndexes runs.
				if (!_control.IsInitializing())
					_activeshape.Picture = value;
			}
		}

		[Category("Appearance")]
		[Description("The index to the 'OFF' image of the LED segment.")]
		[DefaultValue("[none]")]
		[Editor(typeof(IconDropDownStyle), typeof(UITypeEditor))]
		public string OffImage
		{
			get { return _shape.Picture; }
			set
			{
                _offImage = value;				
				if (!_control.IsInitializing())
					_shape.Picture = value;
			}
		}

		[Category("Appearance")]
		[Description("The shape used when rendering LEDs of this style.")]
		[DefaultValue(LEDShapeStyle.Circle)]
		public LEDShapeStyle ShapeStyle
		{
			get { return _styleLEDShape; }
			// Flagging _shapeChange forces a rebuild on the next paint even if the size is
			// unchanged.
			set { _styleLEDShape = value; _shapeChange = true; StaticUpdate(); }
		}

		/// <summary>
		/// Defines the custom shape of the LED when <see cref="ShapeStyle" /> is set to <b>Custom</b>.
		/// </summary>
		[Description("Defines the custom shape of the LED when ShapeStyle is set to Custom.")]
		public void SetCustomShape(float[] value)
		{
			// A null array is ignored. A non-null array also switches ShapeStyle to Custom and is
			// stored by reference, so later edits to it are not flagged for rebuild.
			if (value != null)
			{
				_styleLEDShape = LEDShapeStyle.Custom;
				_customShape = value;
				_shapeChange = true;
				StaticUpdate();
			}
		}

		internal void OnPaintStyle(Graphics g, bool active, float oWidth, float oHeight)
		{
			// Only re-render when rendering shape has changed.
			if (_shapeChange || oWidth != _lastWidth || oHeight != _lastHeight)
			{
				switch (_styleLEDShape)
				{
					case LEDShapeStyle.Rectangle:
						_activeshape.MakeRectangle(0, 0, oWidth, oHeight);
						_shape.MakeRectangle(0, 0, oWidth, oHeight);
						break;
					case LEDShapeStyle.Circle:
						// The ellipse is centred in the cell with radii of half its size; for a 20
						// by 10 cell that gives centre (10, 5) and radii 10 and 5.
						_activeshape.MakeCircle(oWidth / 2, oHeight / 2, oWidth * 0.5f, oHeight * 0.5f, 30);
						_shape.MakeCircle(oWidth / 2, oHeight / 2, oWidth * 0.5f, oHeight * 0.5f, 30);
						break;
					case LEDShapeStyle.Diamond:
						// MakeDiamond takes the height before the width.
						_activeshape.MakeDiamond(oHeight, oWidth);
						_shape.MakeDiamond(oHeight, oWidth);
						break;
					case LEDShapeStyle.Custom:
						_activeshape.SetScaledShape(oWidth, oHeight, _customShape);
						_shape.SetScaledShape(oWidth, oHeight, _customShape);
						break;
				}
				// The size is recorded only after a rebuild, so repeated paints at the same size
				// reuse the geometry.
				_shapeChange = false;
				_lastWidth = oWidth;
				_lastHeight = oHeight;
			}
			// Draw shape in active or inactive state.
			if (active)
				_activeshape.OnPaint(g);
			else
				_shape.OnPaint(g);
		}
	}
}
