/*
 * A TabControl subclass whose mouse-move and paint overrides only call the base class, so it
 * behaves like a plain TabControl.
 */
using System.Windows.Forms;


namespace FenroFen
{
    public class TabControlEx : TabControl
    {
        public TabControlEx()
        {
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            //重绘控件
            base.OnPaint(e);
        }
    }
}
