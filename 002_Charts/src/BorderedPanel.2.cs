using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.ComponentModel;

[ToolboxItem(false)]
internal class BorderedPanel : Panel
{
	/// <summary>
	/// Double buffering keeps the panel from flickering when it repaints.
	/// </summary>
	public BorderedPanel()
	{
		this.DoubleBuffered = true;
	}
	protected override void OnPaint(PaintEventArgs e)
	{
		Graphics graphics = e.Graphics;
		Pen pen = new Pen(System.Drawing.Color.FromArgb(237, 237, 237));
		try
		{
			pen.Alignment = PenAlignment.Inset;
		}
		finally
		{
			if (pen != null)
			{
				pen.Dispose();
			}
		}
		base.OnPaint(e);
	}
}
