// Stand-in for Shape of GALDALOR.Instruments.Common (the LED's missing base library): an outline
// (rectangle, ellipse, diamond or scaled point list) filled with a colour or an image.
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace GALDALOR.Instruments.Common
{
    public class Shape
    {
        private PointF[] _outline = new PointF[0];
        private readonly ImageWrapper _image;
        private Color _backColor = Color.Black;
        private FillType _fillType = FillType.BackColor;

        public Shape(IBaseControl control, BaseCollection collection)
        {
            _image = new ImageWrapper(control);
        }

        public Color BackColor
        {
            get { return _backColor; }
            set { _backColor = value; }
        }

        public ImageWrapper Image
        {
            get { return _image; }
        }

        // Name of the image in the control's image collection; "[none]" for none.
        public string Picture
        {
            get { return _image.Index; }
            set { _image.Index = value; }
        }

        public FillType FillType
        {
            get { return _fillType; }
            set { _fillType = value; }
        }

        public void MakeRectangle(float x, float y, float w, float h)
        {
            _outline = new PointF[] { new PointF(x, y), new PointF(x + w, y), new PointF(x + w, y + h), new PointF(x, y + h) };
        }

        public void MakeCircle(float cx, float cy, float rx, float ry, int n)
        {
            _outline = new PointF[n];
            for (int i = 0; i < n; i++)
            {
                double a = 2 * Math.PI * i / n;
                _outline[i] = new PointF(cx + rx * (float) Math.Cos(a), cy + ry * (float) Math.Sin(a));
            }
        }

        public void MakeDiamond(float h, float w)
        {
            _outline = new PointF[] { new PointF(w / 2, 0), new PointF(w, h / 2), new PointF(w / 2, h), new PointF(0, h / 2) };
        }

        // unitXY holds x,y pairs in the unit square, scaled to w by h.
        public void SetScaledShape(float w, float h, float[] unitXY)
        {
            _outline = new PointF[unitXY.Length / 2];
            for (int i = 0; i < _outline.Length; i++)
                _outline[i] = new PointF(unitXY[2 * i] * w, unitXY[2 * i + 1] * h);
        }

        public void OnPaint(Graphics g)
        {
            if (_outline.Length < 3)
                return;
            System.Drawing.Image img = _fillType == FillType.Image ? _image.GetImage() : null;
            if (img == null)
            {
                using (Brush brush = new SolidBrush(_backColor))
                    g.FillPolygon(brush, _outline);
                return;
            }
            using (GraphicsPath path = new GraphicsPath())
            {
                path.AddPolygon(_outline);
                RectangleF b = path.GetBounds();
                GraphicsState state = g.Save();
                g.SetClip(path, CombineMode.Intersect);
                // Under a y-up transform the picture is flipped back upright.
                if (g.Transform.Elements[3] < 0)
                {
                    g.TranslateTransform(0, b.Top + b.Bottom);
                    g.ScaleTransform(1, -1);
                }
                g.DrawImage(img, b);
                g.Restore(state);
            }
        }
    }
}
