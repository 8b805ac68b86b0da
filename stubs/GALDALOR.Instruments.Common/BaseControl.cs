// Stand-in for BaseControl of GALDALOR.Instruments.Common (the LED's missing base library).
// Painting: the static part (background, border) in pixels, then the graphics is mapped onto the
// unit square with y pointing up, and the dynamic part is painted. The LED's SegmentCollection
// prepends its own pixel-to-unit scale, so segment 0 lands at the bottom of a vertical column and at
// the left of a horizontal one, as the LED's mouse code and the simulators expect.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace GALDALOR.Instruments.Common
{
    public abstract class BaseControl : Control, IBaseControl
    {
        protected Background _background;
        protected bool _antiAlias;
        protected bool _dirty;
        private int _initCount;
        private int _refreshRate;

        protected BaseControl(BackgroundScale scale, bool antiAlias)
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint
                | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            _antiAlias = antiAlias;
            _background = new Background(this, scale);
            InitializeComponent();
            _background.Layout(ClientSize);
        }

        // Repaints per second the control is meant for; WinForms merges invalidations on its own.
        public int RefreshRate
        {
            get { return _refreshRate; }
            set { _refreshRate = value; }
        }

        public bool AntiAlias
        {
            get { return _antiAlias; }
            set { _antiAlias = value; StaticUpdate(); }
        }

        public abstract Type GetBaseControlType();
        protected abstract void ReadXML(XMLPersist info);
        protected abstract void WriteXML(XMLPersist info);
        protected abstract void OnPaintStatic(Graphics g);
        protected abstract void OnPaintDynamic(Graphics g);
        protected abstract void ConfigureDialog(UIConfigDialog dlg);
        protected abstract void InitializeComponent();

        public void BeginInit()
        {
            _initCount++;
        }

        public void EndInit()
        {
            if (_initCount > 0)
                _initCount--;
            StaticUpdate();
        }

        public bool IsInitializing()
        {
            return _initCount > 0;
        }

        public void SetDirty(bool dirty)
        {
            _dirty = dirty;
        }

        public Background GetBackground()
        {
            return _background;
        }

        // A property that changes the look of the control: marks it edited and repaints.
        protected internal void StaticUpdate()
        {
            _dirty = true;
            Invalidate();
        }

        // A change of the shown state (value, segment style): repaints.
        protected internal void DynamicUpdate()
        {
            Invalidate();
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            _background.Layout(ClientSize);
            base.OnSizeChanged(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            _background.Layout(ClientSize);
            Matrix pixels = g.Transform;
            OnPaintStatic(g);
            // Unit square onto the client area, y up: (0,0) bottom-left, (1,1) top-right.
            Matrix unit = g.Transform;
            unit.Multiply(new Matrix(_background.OuterRect.Width, 0, 0, -_background.OuterRect.Height,
                0, _background.OuterRect.Height), MatrixOrder.Prepend);
            g.Transform = unit;
            OnPaintDynamic(g);
            g.Transform = pixels;
            base.OnPaint(e);
        }
    }
}
