/*
 * Implements a Windows Forms instrument that shows a row or column of LEDs driven by an integer
 * Value, drawn in two layers: OnPaintStatic resolves the orientation and draws the background, and
 * OnPaintDynamic hands the LEDs to the SegmentCollection. In StepMode Value runs from 0 to the LED
 * count, while in BinaryMode each LED owns one bit of Value; the Value setter clamps to whichever
 * range applies. When KeyboardControl or MouseControl is on, keys, the wheel, clicks and drags
 * change Value, and clicks and drags are mapped to a 1-based LED index by MouseOverLED. Styles,
 * LEDs and Value are read and written through XML here, while designer code for them comes from
 * LEDSerializer.
 */
namespace GALDALOR.Instruments.LED
{
    using GALDALOR.Instruments.Common;
    using System;
    using System.CodeDom;
    using System.ComponentModel;
    using System.ComponentModel.Design;
    using System.ComponentModel.Design.Serialization;
    using System.Drawing;
    using System.Drawing.Design;
    using System.Drawing.Drawing2D;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    /// <summary>
    /// These attributes tie the control to LEDDesigner for design-time property filtering and to
    /// LEDSerializer for designer code, and make Change the default event and Value the default
    /// property.
    /// </summary>
    [Designer(typeof(LEDDesigner)), ToolboxBitmap(typeof(LED)), LicenseProvider(typeof(BaseLicenseProvider)), Serializable, DefaultProperty("Value"), DesignerSerializer(typeof(LEDSerializer), typeof(CodeDomSerializer)), Description("LED .NET Component"), DefaultEvent("Change")]
    public class LED : BaseControl, IFlashTrackInfo, ISupportInitialize, IUsesImages
    {
        /// <summary>
        /// The orientation as set by the user, which may be Auto; drawing and hit-testing use
        /// _currentOrientation instead.
        /// </summary>
        internal GALDALOR.Instruments.Common.DisplayOrientation _orientation;
        /// <summary>
        /// Always Horizontal or Vertical once a static paint has run; OnPaintStatic recomputes it
        /// on every paint, and ResizeAdd and MouseOverLED read it.
        /// </summary>
        internal GALDALOR.Instruments.Common.DisplayOrientation _currentOrientation;
        private bool _keyboardControl;
        private bool _mouseControl;
        /// <summary>
        /// The mouse handlers write this field directly, bypassing the Value setter's clamp and its
        /// unconditional Change event.
        /// </summary>
        private int _value;
        private LEDResizeType _resizeType;
        private GALDALOR.Instruments.Common.ImageCollection _images;
        private SegmentCollection _LEDs;
        private LEDStyleCollection _LEDStyles;
        private GALDALOR.Instruments.Common.LEDMode _mode;
        private GALDALOR.Instruments.Common.DisplayDirection _direction;
        /// <summary>
        /// Stays true until the first static paint, which fills any still-empty collection with one
        /// default entry.
        /// </summary>
        private bool _firstPass = true;
        /// <summary>
        /// Nothing in this class changes the two step sizes: the page keys use 2, and the arrow
        /// keys and wheel use 1.
        /// </summary>
        private int _largeStep = 2;
        private int _smallStep = 1;
        private int _spacing = 2;
        private EventHandler _change;

        [Category("Action"), Description("Occurs every time the mouse button is released when using the mouse to alter the value of the control.")]
        public event EventHandler Change
        {
            // Synchronized makes add and remove lock on the control instance, so two concurrent
            // subscriptions cannot lose a handler between the read and the write of _change.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this._change = (EventHandler) Delegate.Combine(this._change, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this._change = (EventHandler) Delegate.Remove(this._change, value);
            }
        }

        /// <summary>
        /// The style collection is created first and stays empty until the first static paint;
        /// LEDs.Create() adds one LED, which matches NumLeds' default of 1.
        /// </summary>
        public LED() : base(GALDALOR.Instruments.Common.BackgroundScale.KeepRatio, false)
        {
            this._LEDStyles = new LEDStyleCollection(this);
            this._LEDs = new SegmentCollection(this);
            this._LEDs.Create();
            base.RefreshRate = 30;
        }

        public override Type GetBaseControlType()
        {
            return typeof(GALDALOR.Instruments.LED.LED);
        }

        /// <summary>
        /// Handlers run synchronously on the calling thread. The Value setter calls this on every
        /// assignment, but the mouse handlers call it only when the value actually changed.
        /// </summary>
        internal void FireChange(EventArgs e)
        {
            if (this._change != null)
            {
                this._change(this, e);
            }
        }

        /// <summary>
        /// LEDs are cleared first, so the loaded segments replace the one the constructor added
        /// rather than being appended after it. Value defaults to 0 when absent and is written
        /// straight to the field, so no clamp and no Change event happen during a load.
        /// </summary>
        protected override void ReadXML(XMLPersist info)
        {
            this._LEDs.Clear();
            info.GetValue("LEDs", this._LEDs);
            info.GetValue("Styles", this._LEDStyles);
            info.GetValue("Value", ref this._value, 0);
        }

        protected override void WriteXML(XMLPersist info)
        {
            info.AddValue("LEDs", this._LEDs);
            info.AddValue("Styles", this._LEDStyles);
            info.AddValue("Value", this._value, 0);
        }

        /// <summary>
        /// This setter and the other appearance setters below store the value without any range
        /// check and then call StaticUpdate.
        /// </summary>
        [Category("Appearance"), Description("The spacing between LEDs"), DefaultValue(2)]
        public int Spacing
        {
            get
            {
                return this._spacing;
            }
            set
            {
                this._spacing = value;
                this.StaticUpdate();
            }
        }

        [Category("Appearance"), Description("The fill direction of the control."), DefaultValue(default(DisplayDirection))]
        public DisplayDirection Direction
        {
            get
            {
                return this._direction;
            }
            set
            {
                this._direction = value;
                this.StaticUpdate();
            }
        }

        [Description("The mode used to display numeric values."), DefaultValue(GALDALOR.Instruments.Common.LEDMode.StepMode), Category("Behavior")]
        public LEDMode Mode
        {
            get
            {
                return this._mode;
            }
            set
            {
                this._mode = value;
                this.StaticUpdate();
            }
        }

        /// <summary>
        /// The mouse handlers read this flag on each event; changing it triggers no redraw.
        /// </summary>
        [Description("Enables value changes with mouse input."), DefaultValue(false), Category("Behavior")]
        public bool MouseControl
        {
            get
            {
                return this._mouseControl;
            }
            set
            {
                this._mouseControl = value;
            }
        }

        /// <summary>
        /// OnKeyDown and IsInputKey read this flag; changing it triggers no redraw.
        /// </summary>
        [Category("Behavior"), DefaultValue(false), Description("Enables value changes with keyboard input.")]
        public bool KeyboardControl
        {
            get
            {
                return this._keyboardControl;
            }
            set
            {
                this._keyboardControl = value;
            }
        }

        [Category("Collections"), Description("The Image Collection component associated with the control."), DefaultValue((string) null)]
        public GALDALOR.Instruments.Common.ImageCollection Images
        {
            get
            {
                return this._images;
            }
            set
            {
                this._images = value;
                this.StaticUpdate();
            }
        }

        [DefaultValue(GALDALOR.Instruments.Common.DisplayOrientation.Auto), Description("The Orientation used to display the control."), Category("Appearance")]
        public GALDALOR.Instruments.Common.DisplayOrientation Orientation
        {
            get
            {
                return this._orientation;
            }
            set
            {
                this._orientation = value;
                this.StaticUpdate();
            }
        }

        [Editor(typeof(ElipseConfigEditor), typeof(UITypeEditor)), Category("Collections"), Description("The LED Collection."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public SegmentCollection LEDs
        {
            get
            {
                return this._LEDs;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Editor(typeof(ElipseConfigEditor), typeof(UITypeEditor)), Category("Collections"), Description("The LED Style collection.")]
        public LEDStyleCollection Styles
        {
            get
            {
                return this._LEDStyles;
            }
        }

        /// <summary>
        /// ResizeAdd is the only code here that reads this setting, and changing it does not resize
        /// the control at once.
        /// </summary>
        [DefaultValue(LEDResizeType.AutoReSize), Description("The resizing option.")]
        public LEDResizeType ResizeType
        {
            get
            {
                return this._resizeType;
            }
            set
            {
                this._resizeType = value;
            }
        }

        /// <summary>
        /// The count lives in the segment collection. The setter does not re-clamp Value, so a
        /// Value above the new count stays until the next assignment.
        /// </summary>
        [Description("The number of LEDs"), DefaultValue(1), Category("Appearance")]
        public int NumLeds
        {
            get
            {
                return this._LEDs.Count;
            }
            set
            {
                this._LEDs.Count = value;
                this.StaticUpdate();
            }
        }

        [DefaultValue(0), Bindable(true), Category("Appearance"), Description("The Value of the control."), RefreshProperties(RefreshProperties.All), Editor(typeof(FlashTrackBarValueEditor), typeof(UITypeEditor))]
        public int Value
        {
            get
            {
                return this._value;
            }
            // A negative input always becomes 0. The upper clamp is skipped while the control is
            // initializing, so a designer-loaded Value is stored as written even if it exceeds
            // what the current LED count allows.
            set
            {
                this._value = value;
                if (this._value < 0)
                {
                    this._value = 0;
                }
                else if (!((IBaseControl) this).IsInitializing())
                {
                    if (this._mode == GALDALOR.Instruments.Common.LEDMode.BinaryMode)
                    {
                        // max is the bit of the highest LED, and 2*max-1 sets every LED's bit:
                        // with 3 LEDs, max = 1 << 2 = 4 and the cap is 7 (binary 111).
                        int max = 1 << (this._LEDs.Count - 1);
                        if (this._value > (max * 2) - 1)
                        {
                            this._value = (max * 2) - 1;
                        }
                    }
                    else if (this._value > this._LEDs.Count)
                    {
                        this._value = this._LEDs.Count;
                    }
                }
                // Change is raised on every assignment, even when the stored value is unchanged or
                // was clamped, and it is raised before the redraw is requested.
                this.FireChange(new EventArgs());
                this.DynamicUpdate();
            }
        }

        /// <summary>
        /// This property and the picture and border properties below forward to the shared
        /// _background object, which OnPaintStatic draws; they hold no state of their own.
        /// </summary>
        [DefaultValue(typeof(Color), "Control"), Category("Appearance"), Description("The background color.")]
        public System.Drawing.Color BackColor
        {
            get
            {
                return this._background.BackColor;
            }
            set
            {
                this._background.BackColor = value;
            }
        }

        /// <summary>
        /// This property has no setter. Content serialization makes the designer write the
        /// wrapper's own properties instead of replacing the object.
        /// </summary>
        [Category("Appearance"), Description("The image object used to render the background of the control."), Editor(typeof(IconDropDownParent), typeof(UITypeEditor)), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ImageWrapper BackPicture
        {
            get
            {
                return this._background.BackPicture;
            }
        }

        [Description("The line style used to render the outline of this object."), DefaultValue(default(BevelTypeEnum)), Category("Appearance")]
        public BevelTypeEnum BorderType
        {
            get
            {
                return this._background.BorderType;
            }
            set
            {
                this._background.BorderType = value;
            }
        }

        [Category("Appearance"), DefaultValue(2), Description("The line width used to render the outline of this object.")]
        public int BorderWidth
        {
            get
            {
                return this._background.BorderWidth;
            }
            set
            {
                this._background.BorderWidth = value;
            }
        }

        [DefaultValue(typeof(Color), "Black"), Category("Appearance"), Description("The color of the outline of this object when BorderType is set to Solid.")]
        public System.Drawing.Color BorderColor
        {
            get
            {
                return this._background.BorderColor;
            }
            set
            {
                this._background.BorderColor = value;
            }
        }

        /// <summary>
        /// Grows the control by one LED step along the resolved orientation when AutoReSize is set
        /// and at least one LED exists. For example, a 100x20 horizontal control with a StepValue
        /// of 18 becomes 118x20. The axis comes from _currentOrientation as of the last static
        /// paint.
        /// </summary>
        internal void ResizeAdd()
        {
            if ((this._resizeType == LEDResizeType.AutoReSize) && (this._LEDs.Count > 0))
            {
                int width = base.Size.Width;
                int height = base.Size.Height;
                int stepValue = this._LEDs.StepValue;
                if (this._currentOrientation == DisplayOrientation.Horizontal)
                {
                    width += stepValue;
                }
                else
                {
                    height += stepValue;
                }
                base.Size = new Size(width, height);
            }
        }

        void ISupportInitialize.BeginInit()
        {
            this.BeginInit();
        }

        /// <summary>
        /// After base initialization ends, each style resolves its images, and then _dirty is
        /// cleared so the changes made while loading leave the control unflagged.
        /// </summary>
        void ISupportInitialize.EndInit()
        {
            this.EndInit();
            foreach (LEDStyle style in this.Styles)
            {
                style.SetImageIndexes();
            }
            this._dirty = false;
        }

        protected override void OnPaintStatic(Graphics g)
        {
            // Runs once, at the first static paint. A style or LED collection that is still empty
            // at that point gets one default entry, which also covers an XML load that brought in
            // no LEDs.
            if (this._firstPass)
            {
                this._firstPass = false;
                if (this._LEDStyles.Count == 0)
                {
                    this._LEDStyles.Create();
                }
                if (this._LEDs.Count == 0)
                {
                    this._LEDs.Create();
                }
            }
            // Auto decides by shape on every paint: a square or wider control is Horizontal and a
            // taller one is Vertical, so 120x30 gives Horizontal and 30x120 gives Vertical.
            if (this._orientation == DisplayOrientation.Auto)
            {
                if (base.Width >= base.Height)
                {
                    this._currentOrientation = DisplayOrientation.Horizontal;
                }
                else
                {
                    this._currentOrientation = DisplayOrientation.Vertical;
                }
            }
            else
            {
                this._currentOrientation = this._orientation;
            }
            this._background.OnPaint(g, base.Bounds);
            // The smoothing mode is set after the background is drawn, so it applies to whatever
            // is drawn next on this Graphics.
            if (this._antiAlias)
            {
                g.SmoothingMode = SmoothingMode.AntiAlias;
            }
            else
            {
                g.SmoothingMode = SmoothingMode.Default;
            }
        }

        /// <summary>
        /// Drawing the individual LEDs is delegated to SegmentCollection.OnPaintLEDs.
        /// </summary>
        protected override void OnPaintDynamic(Graphics g)
        {
            this._LEDs.OnPaintLEDs(g);
        }

        /// <summary>
        /// Sets a range of 0 to 10 for any context. For the Value editor it then narrows the range
        /// to what the Value setter allows: the LED count in StepMode; otherwise 2^n-1 with fewer
        /// than 8 LEDs (5 LEDs gives 31), and a fixed 128 from 8 LEDs upward.
        /// </summary>
        void IFlashTrackInfo.Configure(string context, FlashTrackBar bar)
        {
            bar.Min = 0.0;
            bar.Max = 10.0;
            bar.ShowGradient = true;
            bar.ShowPercentage = false;
            bar.ShowValue = true;
            if (context == "Value")
            {
                bar.Min = 0.0;
                if (this._mode == GALDALOR.Instruments.Common.LEDMode.StepMode)
                {
                    bar.Max = this.NumLeds;
                }
                else if (this.NumLeds < 8)
                {
                    bar.Max = Math.Pow(2.0, (double) this.NumLeds) - 1.0;
                }
                else
                {
                    bar.Max = 128.0;
                }
            }
        }

        /// <summary>
        /// The dialog lists the control, its styles and its LEDs, plus the image collection only
        /// when one is assigned, and it starts with nothing selected.
        /// </summary>
        protected override void ConfigureDialog(UIConfigDialog dlg)
        {
            dlg.AddObject(this, "Control");
            dlg.AddObject(this._LEDStyles);
            dlg.AddObject(this._LEDs);
            if (this._images != null)
            {
                dlg.AddObject(this._images);
            }
            dlg.SetSelectedObject(null);
        }

        /// <summary>
        /// Gives the control its name and a starting size of 16x16 pixels.
        /// </summary>
        protected override void InitializeComponent()
        {
            base.Name = "LED";
            base.Size = new Size(0x10, 0x10);
        }

        /// <summary>
        /// In BinaryMode, finds the LED by name and sets its bit through the Value setter, so the
        /// usual clamp, Change event and redraw follow; for example, index 2 ORs in 4. A name that
        /// is not found (negative index), or StepMode, leaves Value untouched.
        /// </summary>
        internal bool SetLEDState(string name)
        {
            if (this.Mode == GALDALOR.Instruments.Common.LEDMode.BinaryMode)
            {
                int index = this._LEDs.GetIndex(name);
                if (index >= 0)
                {
                    this.Value |= 1 << index;
                }
            }
            return false;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (this._keyboardControl)
            {
                // Left and Down step down and Right and Up step up by the small step, while
                // PageDown (Keys.Next) and PageUp (Keys.Prior) use the large step. All of these go
                // through the Value setter, so results below 0 or above the mode's maximum are
                // clamped.
                switch (e.KeyCode)
                {
                    case Keys.Home:
                        this.Value = 0;
                        break;

                    case Keys.End:
                        // In StepMode, End sets Value to its maximum, the LED count.
                        if (this._mode == GALDALOR.Instruments.Common.LEDMode.StepMode)
                        {
                            this.Value = this._LEDs.Count;
                        }
                        else if ((this._value & this._LEDs.Count) != this._LEDs.Count)
                        {
                            this.Value = this._value | this._LEDs.Count;
                        }
                        break;

                    case Keys.Left:
                        this.Value -= this._smallStep;
                        break;

                    case Keys.Right:
                        this.Value += this._smallStep;
                        break;

                    case Keys.Down:
                        this.Value -= this._smallStep;
                        break;

                    case Keys.Up:
                        this.Value += this._smallStep;
                        break;

                    case Keys.Next:
                        this.Value -= this._largeStep;
                        break;

                    case Keys.Prior:
                        this.Value += this._largeStep;
                        break;

                    // Unhandled keys return at once; the Value setter has raised Change.
                    default:
                        return;
                }
            }
        }

        /// <summary>
        /// Forms normally use the arrow keys for focus navigation. Claiming them as input keys
        /// while KeyboardControl is on lets them reach OnKeyDown.
        /// </summary>
        protected override bool IsInputKey(Keys key)
        {
            if (this._keyboardControl)
            {
                Keys keys = key;
                if (((keys == Keys.Left) || (keys == Keys.Up)) || ((keys == Keys.Right) || (keys == Keys.Down)))
                {
                    return true;
                }
            }
            return base.IsInputKey(key);
        }

        /// <summary>
        /// Maps a client point to a 1-based LED index. The point becomes a fraction along the
        /// background's inner rectangle, which is then divided by the segment collection's shape
        /// size on the same axis. Points before the start or past the end return 0 or Count, and
        /// LeftRightBottomTop swaps both those ends and the index itself.
        /// </summary>
        private int MouseOverLED(int x, int y)
        {
            float position = 0f;
            float shapeHeight = 0f;
            if (this._currentOrientation == DisplayOrientation.Vertical)
            {
                // Client y grows downward, so 1 - y/height makes the bottom edge 0 and the top
                // edge 1.
                position = 1f - (((float) y) / ((float) this._background.InnerRect.Height));
                shapeHeight = this._LEDs.ShapeHeight;
            }
            else
            {
                position = ((float) x) / ((float) this._background.InnerRect.Width);
                shapeHeight = this._LEDs.ShapeWidth;
            }
            int index = 0;
            if (position < 0f)
            {
                if (this._direction == DisplayDirection.LeftRightBottomTop)
                {
                    return this._LEDs.Count;
                }
                return 0;
            }
            if (position > 1f)
            {
                if (this._direction == DisplayDirection.LeftRightBottomTop)
                {
                    return 0;
                }
                return this._LEDs.Count;
            }
            // With position 0.6 and a shape size of 0.25, index = 2 + 1 = 3; under
            // LeftRightBottomTop with 4 LEDs this becomes 4 - 3 + 1 = 2.
            index = ((int) (position / shapeHeight)) + 1;
            if (this._direction == DisplayDirection.LeftRightBottomTop)
            {
                index = (this._LEDs.Count - index) + 1;
            }
            return index;
        }

        /// <summary>
        /// With MouseControl on, a left press sets or toggles the value at once and captures the
        /// mouse, so moves made outside the control still arrive for dragging.
        /// </summary>
        protected override void OnMouseDown(MouseEventArgs e)
        {
            if (this._mouseControl)
            {
                switch (e.Button)
                {
                    case MouseButtons.Left:
                        this.OnLButtonDown(e.X, e.Y);
                        base.OnMouseDown(e);
                        base.Capture = true;
                        break;
                }
            }
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            // Dragging needs both the capture taken on the press and the left button still held.
            if (this._mouseControl && base.Capture)
            {
                MouseButtons buttons = e.Button;
                if (buttons == MouseButtons.Left)
                {
                    this.OnMouseMoveLButton(e.X, e.Y);
                }
            }
            base.OnMouseMove(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            // Capture is released on any button release, whether or not MouseControl is on.
            if (base.Capture)
            {
                base.Capture = false;
            }
            base.OnMouseUp(e);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (this._mouseControl)
            {
                // Only the sign of Delta is used: each wheel message moves Value by one small
                // step, whatever its size.
                float delta = ((float) e.Delta) / 360f;
                if (delta > 0f)
                {
                    this.Value += this._smallStep;
                }
                else
                {
                    this.Value -= this._smallStep;
                }
            }
            base.OnMouseWheel(e);
        }

        /// <summary>
        /// Writes _value directly instead of going through the setter, so the redraw and Change
        /// follow only when the value actually differs. In StepMode the clicked index becomes the
        /// value, so clicking the third LED gives 3.
        /// </summary>
        private void OnLButtonDown(int _mouseX, int _mouseY)
        {
            int index = this.MouseOverLED(_mouseX, _mouseY);
            int oldValue = this._value;
            if (this._mode == GALDALOR.Instruments.Common.LEDMode.StepMode)
            {
                this._value = index;
            }
            else
            {
                // An index of 0, from a point before the start, has no bit and toggles nothing.
                int mask = index > 0 ? 1 << (index - 1) : 0;
                // XOR clears the clicked LED's bit when it is set, and OR sets it when it is
                // clear; for example, 5 (binary 101) clicked on LED 3 (mask 4) becomes 1.
                if ((this._value & mask) == mask)
                {
                    this._value ^= mask;
                }
                else if ((this._value & mask) != mask)
                {
                    this._value |= mask;
                }
            }
            if (oldValue != this._value)
            {
                this.DynamicUpdate();
                this.FireChange(new EventArgs());
            }
        }

        /// <summary>
        /// Only StepMode follows the pointer while dragging; in BinaryMode a drag changes nothing,
        /// so each press toggles a single bit.
        /// </summary>
        private void OnMouseMoveLButton(int _mouseX, int _mouseY)
        {
            if (this._mode == GALDALOR.Instruments.Common.LEDMode.StepMode)
            {
                int index = this.MouseOverLED(_mouseX, _mouseY);
                int oldValue = this._value;
                this._value = index;
                if (oldValue != this._value)
                {
                    this.DynamicUpdate();
                    this.FireChange(new EventArgs());
                }
            }
        }
    }
}
