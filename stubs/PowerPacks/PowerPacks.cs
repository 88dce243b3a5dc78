// Stand-in for Microsoft Visual Basic Power Packs (Microsoft.VisualBasic.PowerPacks.Vs): the shapes
// the designers place (ShapeContainer, RectangleShape, LineShape), drawn plainly by their container.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public enum BackStyle
    {
        Transparent = 0,
        Opaque = 1,
    }

    public abstract class Shape : Component
    {
        bool visible = true;

        public string Name { get; set; }
        public ShapeContainer Parent { get; internal set; }

        public bool Visible
        {
            get => visible;
            set { visible = value; Parent?.Invalidate(); }
        }

        internal abstract void Draw(Graphics g);
    }

    public class RectangleShape : Shape
    {
        Point location;
        Size size = new Size(75, 23);

        /// <summary>
        /// Setting BackColor, BackStyle or BorderColor does not repaint the container in this stub;
        /// the library's RectangleShape redraws when they change.
        /// </summary>
        public Color BackColor { get; set; } = SystemColors.Control;
        public BackStyle BackStyle { get; set; }
        public Color BorderColor { get; set; } = SystemColors.ControlText;

        public Point Location
        {
            get => location;
            set { location = value; Parent?.Invalidate(); }
        }

        public Size Size
        {
            get => size;
            set { size = value; Parent?.Invalidate(); }
        }

        public int Width
        {
            get => size.Width;
            set => Size = new Size(value, size.Height);
        }

        internal override void Draw(Graphics g)
        {
            var r = new Rectangle(location, size);
            if (BackStyle == BackStyle.Opaque)
                using (var b = new SolidBrush(BackColor)) g.FillRectangle(b, r);
            using (var p = new Pen(BorderColor)) g.DrawRectangle(p, r);
        }
    }

    public class LineShape : Shape
    {
        /// <summary>
        /// X1, X2, Y1 and Y2 are plain properties here and do not repaint the container, unlike the
        /// library's LineShape, which redraws on a change.
        /// </summary>
        public int X1 { get; set; }
        public int X2 { get; set; }
        public int Y1 { get; set; }
        public int Y2 { get; set; }
        public Color BorderColor { get; set; } = SystemColors.ControlText;

        internal override void Draw(Graphics g)
        {
            using (var p = new Pen(BorderColor)) g.DrawLine(p, X1, Y1, X2, Y2);
        }
    }

    public class ShapeCollection
    {
        readonly ShapeContainer owner;
        readonly List<Shape> items = new List<Shape>();

        internal ShapeCollection(ShapeContainer owner) { this.owner = owner; }

        internal IEnumerable<Shape> Items => items;

        public void AddRange(Shape[] shapes)
        {
            foreach (var s in shapes) { s.Parent = owner; items.Add(s); }
            owner.Invalidate();
        }
    }

    // Fills its form and draws its shapes; it takes no mouse input, so the controls beside it work as before.
    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            Shapes = new ShapeCollection(this);
            Dock = DockStyle.Fill;
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.Transparent;
        }

        public ShapeCollection Shapes { get; }

        protected override void OnParentChanged(System.EventArgs e)
        {
            base.OnParentChanged(e);
            SendToBack();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var s in Shapes.Items)
                if (s.Visible) s.Draw(e.Graphics);
        }
    }
}
