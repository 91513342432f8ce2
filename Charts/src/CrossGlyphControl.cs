/*
 * A button that paints a small cross, centered in the current ForeColor, over the themed button's
 * normal painting with the thick border turned off.
 */
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

[ToolboxItem(false)]
internal class CrossGlyphControl : ThemedButton
{
	public CrossGlyphControl()
	{
		UseThickBorder = false;
	}

	private Image CreateCrossImage(Color color)
	{
		// The caller owns the returned bitmap and must dispose it; OnPaint does so with using.
		Bitmap bitmap = new Bitmap(10, 10);
		using (Graphics graphics = Graphics.FromImage(bitmap))
		using (Pen pen = new Pen(color, 1f))
		{
			graphics.SmoothingMode = SmoothingMode.AntiAlias;
			graphics.DrawLine(pen, new Point(0, 0), new Point(10, 10));
			graphics.DrawLine(pen, new Point(0, 9), new Point(9, 0));
			graphics.DrawLine(pen, new Point(0, 0), new Point(10, 10));
			graphics.DrawLine(pen, new Point(0, 9), new Point(9, 0));
		}
		return bitmap;
	}

	protected override void OnPaint(PaintEventArgs pevent)
	{
		base.OnPaint(pevent);
		// The image is rebuilt on each paint, so ForeColor changes show at once.
		using (Image cross = CreateCrossImage(ForeColor))
		{
			pevent.Graphics.DrawImage(cross, ContentLayoutHelpers.AlignInRectangle(ClientRectangle, 10, 10, ContentAlignment.MiddleCenter));
		}
	}
}
