// Stand-in for the Visual Basic PowerPacks (ShapeContainer, LineShape), which are not to be had
// here: a container control, see-through to its parent, that draws the lines it holds.
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public abstract class Shape
    {
        public string Name { get; set; }
        public int BorderWidth { get; set; }
        /// <summary>
        /// This is only stored in this stub; the real shape shows this cursor while the mouse
        /// pointer is over it.
        /// </summary>
        public Cursor Cursor { get; set; }
        internal abstract void Draw(Graphics graphics);
    }

    public class LineShape : Shape
    {
        public LineShape()
        {
            BorderWidth = 1;
        }

        public int X1 { get; set; }
        public int Y1 { get; set; }
        public int X2 { get; set; }
        public int Y2 { get; set; }

        internal override void Draw(Graphics graphics)
        {
            using (var pen = new Pen(Color.Black, BorderWidth)) graphics.DrawLine(pen, X1, Y1, X2, Y2);
        }
    }

    public class ShapeCollection : Collection<Shape>
    {
        public void AddRange(Shape[] shapes)
        {
            foreach (Shape shape in shapes) Add(shape);
        }
    }

    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            Shapes = new ShapeCollection();
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.Transparent;
        }

        public ShapeCollection Shapes { get; private set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (Shape shape in Shapes) shape.Draw(e.Graphics);
        }
    }
}
