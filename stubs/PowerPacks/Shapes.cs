// Stands in for the Visual Basic PowerPacks shapes (Microsoft.VisualBasic.PowerPacks), not to be
// had here: Shape, LineShape and ShapeContainer, as frmAdvancedDiagnostics draws the connecting
// lines of its laser-module digital I/O panel. The container lies over its parent with a
// transparent background and draws each line from (X1, Y1) to (X2, Y2).
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public abstract class Shape : Component
    {
        public string Name { get; set; }

        /// <summary>The container the shape was added to, repainted when the shape changes.</summary>
        internal ShapeContainer Parent { get; set; }

        protected void Redraw()
        {
            if (Parent != null) Parent.Invalidate();
        }

        internal abstract void Draw(Graphics g);
    }

    public class LineShape : Shape
    {
        private int x1, x2, y1, y2;

        public int X1 { get { return x1; } set { x1 = value; Redraw(); } }
        public int X2 { get { return x2; } set { x2 = value; Redraw(); } }
        public int Y1 { get { return y1; } set { y1 = value; Redraw(); } }
        public int Y2 { get { return y2; } set { y2 = value; Redraw(); } }

        internal override void Draw(Graphics g)
        {
            g.DrawLine(Pens.Black, x1, y1, x2, y2);
        }
    }

    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            BackColor = Color.Transparent;
            Shapes = new ShapeCollection(this);
        }

        public ShapeCollection Shapes { get; private set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (Shape shape in Shapes.Items)
                shape.Draw(e.Graphics);
        }
    }

    public class ShapeCollection
    {
        private readonly ShapeContainer owner;
        internal readonly List<Shape> Items = new List<Shape>();

        internal ShapeCollection(ShapeContainer owner)
        {
            this.owner = owner;
        }

        public void AddRange(Shape[] shapes)
        {
            foreach (Shape shape in shapes)
            {
                shape.Parent = owner;
                Items.Add(shape);
            }
            owner.Invalidate();
        }
    }
}
