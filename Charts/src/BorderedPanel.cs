/*
 * Paints a one-pixel light gray border around a double-buffered panel, then runs normal panel
 * painting.
 */
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

[ToolboxItem(false)]
internal class BorderedPanel : Panel
{
	public BorderedPanel()
	{
		DoubleBuffered = true;
	}

	protected override void OnPaint(PaintEventArgs e)
	{
		using (Pen borderPen = new Pen(Color.FromArgb(237, 237, 237)))
		{
			borderPen.Alignment = PenAlignment.Inset;
			// The minus-one sizes keep the right and bottom edges inside the visible area.
			e.Graphics.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1);
		}
		base.OnPaint(e);
	}
}
