// Stand-in for Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape), which no registry here serves.
// frmMacroAction draws its bracket lines with them: the container is a control that draws the line from X1, Y1 to
// X2, Y2 of each of its shapes in its ForeColor. Only the members the program calls.
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public abstract class Shape
    {
        public string Name { get; set; }

        internal abstract void Draw(Graphics g, Pen pen);
    }

    public class LineShape : Shape
    {
        public int X1 { get; set; }
        public int Y1 { get; set; }
        public int X2 { get; set; }
        public int Y2 { get; set; }

        internal override void Draw(Graphics g, Pen pen)
        {
            g.DrawLine(pen, X1, Y1, X2, Y2);
        }
    }

    public class ShapeContainer : Control
    {
        public ShapeContainer()
        {
            Shapes = new List<Shape>();
        }

        public List<Shape> Shapes { get; private set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (Pen pen = new Pen(ForeColor))
                foreach (Shape shape in Shapes)
                    shape.Draw(e.Graphics, pen);
        }
    }
}
