/*
 * One LED of the control, which knows only which named style draws it and whether it was last
 * painted lit. Painting looks the style up by StyleID in the owning LED's Styles collection and
 * lets the style draw. If that lookup or the drawing fails, a dark red rectangle is drawn instead.
 * StyleID and the lit state are saved to and loaded from XML with defaults of Style1 and false.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Drawing.Design;

    public class Segment : BaseCollectionObject, IDisposable
    {
        private bool _active = false;
        /// <summary>
        /// Matches the name a style gets by default, so a fresh LED normally finds a style without
        /// being configured.
        /// </summary>
        private string _styleID = "Style1";
        private SegmentCollection _cx;

        internal Segment()
        {
            this.PutName("LED");
        }

        internal Segment(IBaseControl basecontrol, GALDALOR.Instruments.Common.BaseCollection collection)
        {
            this.Initialize(basecontrol, collection);
        }

        internal void Initialize(Segment seg)
        {
            this._styleID = seg.StyleID;
        }

        internal void Initialize(IBaseControl basecontrol, GALDALOR.Instruments.Common.BaseCollection collection)
        {
            base.Initialize(basecontrol, collection);
            base.Name = "LED";
            this._cx = (SegmentCollection) collection;
        }

        /// <summary>
        /// Records the lit state passed in, which is what Enabled later returns.
        /// </summary>
        internal void OnPaintLED(Graphics g, bool isActive, float oWidth, float oHeight)
        {
            this._active = isActive;
            // Any exception, including the ArgumentException the Styles indexer throws for an
            // unknown StyleID, is caught and shown as a dark red rectangle the size of the LED.
            try
            {
                ((LED) this._control).Styles[this._styleID].OnPaintStyle(g, isActive, oWidth, oHeight);
            }
            catch
            {
                g.FillRectangle(Brushes.DarkRed, 0f, 0f, oWidth, oHeight);
            }
        }

        protected override void ReadXML(XMLPersist info)
        {
            info.GetValue("StyleID", ref this._styleID, "Style1");
            info.GetValue("Enabled", ref this._active, false);
            base.ReadXML(info);
        }

        protected override void WriteXML(XMLPersist info)
        {
            info.AddValue("StyleID", this._styleID, "Style1");
            info.AddValue("Enabled", this._active, false);
            base.WriteXML(info);
        }

        /// <summary>
        /// The new name is not checked against the Styles collection; an unknown name shows up only
        /// at paint time as the dark red fallback.
        /// </summary>
        [Description("The Style used to draw the LED."), Editor(typeof(ShapDropDownStyle), typeof(UITypeEditor))]
        public string StyleID
        {
            get
            {
                return this._styleID;
            }
            set
            {
                this._styleID = value;
                this.DynamicUpdate();
            }
        }

        /// <summary>
        /// The getter reports the state given by the last paint; the setter forwards this segment's
        /// name to the owning control's SetLEDState.
        /// </summary>
        [Description("The state of the LED.")]
        public bool Enabled
        {
            get
            {
                return this._active;
            }
            set
            {
                ((LED) this._control).SetLEDState(base.Name);
            }
        }
    }
}
