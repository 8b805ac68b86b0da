// Stand-in for Background of GALDALOR.Instruments.Common (the LED's missing base library): the
// control's back colour, back picture and outline, and the outer/inner rectangles the LED lays its
// segments out in (laid out from the client size, never 0 wide or high).
using System;
using System.Drawing;

namespace GALDALOR.Instruments.Common
{
    public class Background
    {
        private readonly BaseControl _control;
        private readonly BackgroundScale _scale;
        private readonly ImageWrapper _backPicture;
        private Color _backColor = SystemColors.Control;
        private BevelTypeEnum _borderType;
        private int _borderWidth = 2;
        private Color _borderColor = Color.Black;
        private RectangleF _outer = new RectangleF(0, 0, 1, 1);
        private RectangleF _inner = new RectangleF(0, 0, 1, 1);

        internal Background(BaseControl control, BackgroundScale scale)
        {
            _control = control;
            _scale = scale;
            _backPicture = new ImageWrapper(control);
            _backPicture.Updated += delegate { _control.StaticUpdate(); };
        }

        public Color BackColor
        {
            get { return _backColor; }
            set { _backColor = value; _control.StaticUpdate(); }
        }

        public ImageWrapper BackPicture
        {
            get { return _backPicture; }
        }

        public BevelTypeEnum BorderType
        {
            get { return _borderType; }
            set { _borderType = value; Layout(_control.ClientSize); _control.StaticUpdate(); }
        }

        public int BorderWidth
        {
            get { return _borderWidth; }
            set { _borderWidth = value; Layout(_control.ClientSize); _control.StaticUpdate(); }
        }

        public Color BorderColor
        {
            get { return _borderColor; }
            set { _borderColor = value; _control.StaticUpdate(); }
        }

        public RectangleF OuterRect
        {
            get { return _outer; }
        }

        // The outer rectangle less the outline, where the segments go.
        public RectangleF InnerRect
        {
            get { return _inner; }
        }

        internal void Layout(Size size)
        {
            float w = Math.Max(1, size.Width), h = Math.Max(1, size.Height);
            float b = _borderType == BevelTypeEnum.Solid ? Math.Max(0, _borderWidth) : 0;
            _outer = new RectangleF(0, 0, w, h);
            _inner = new RectangleF(b, b, Math.Max(1, w - 2 * b), Math.Max(1, h - 2 * b));
        }

        // Only the size of bounds is used: the control paints in its own client coordinates.
        public void OnPaint(Graphics g, Rectangle bounds)
        {
            RectangleF r = new RectangleF(0, 0, bounds.Width, bounds.Height);
            using (Brush brush = new SolidBrush(_backColor))
                g.FillRectangle(brush, r);
            Image img = _backPicture.GetImage();
            if (img != null && img.Width > 0 && img.Height > 0)
            {
                // KeepRatio (the LED's scale): fitted and centred; otherwise stretched.
                float sx = r.Width / img.Width, sy = r.Height / img.Height;
                if (_scale == BackgroundScale.KeepRatio)
                    sx = sy = Math.Min(sx, sy);
                float w = img.Width * sx, h = img.Height * sy;
                g.DrawImage(img, (r.Width - w) / 2, (r.Height - h) / 2, w, h);
            }
            if (_borderType == BevelTypeEnum.Solid && _borderWidth > 0)
            {
                using (Pen pen = new Pen(_borderColor, _borderWidth))
                    g.DrawRectangle(pen, _borderWidth / 2f, _borderWidth / 2f,
                        r.Width - _borderWidth, r.Height - _borderWidth);
            }
        }
    }
}
