/*
 * Draws a button as a filled rounded rectangle whose color reflects hover, press and focus. The
 * mouse and focus overrides update the isHovered and isPressed flags and invalidate, so each state
 * change leads to a fresh OnPaint. OnPaint picks a fill color from those flags and CustomColor, a
 * border color from focus, and then draws the text over the same fill with TextRenderer.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

[ToolboxItem(false)]
internal class ThemedButton : System.Windows.Forms.Button
{
	private Color idleColor = Color.White;
	private Color customColor = System.Drawing.Color.Empty;
	internal bool UseThickBorder = true;
	private bool isHovered;
	private bool isPressed;
	public Color IdleColor
	{
		get
		{
			return idleColor;
		}
		set
		{
			idleColor = value;
		}
	}
	/// <summary>
	/// Color.Empty means no custom hover color, so OnPaint blends BackColor toward white instead;
	/// the setter repaints only when the value changes.
	/// </summary>
	[DefaultValue(typeof(Color), "")]
	public Color CustomColor
	{
		get
		{
			return customColor;
		}
		set
		{
			if (this.customColor != value)
			{
				this.customColor = value;
				this.Invalidate();
			}
		}
	}
	protected override void OnMouseUp(MouseEventArgs mevent)
	{
		this.isPressed = false;
		this.Invalidate();
		base.OnMouseUp(mevent);
	}
	protected override void OnMouseDown(MouseEventArgs mevent)
	{
		this.isPressed = true;
		this.Invalidate();
		base.OnMouseDown(mevent);
	}
	protected override void OnMouseEnter(EventArgs e)
	{
		this.isHovered = true;
		this.Invalidate();
		base.OnMouseEnter(e);
	}
	protected override void OnMouseLeave(EventArgs e)
	{
		this.isHovered = false;
		this.Invalidate();
		base.OnMouseLeave(e);
	}
	protected override void OnGotFocus(EventArgs e)
	{
		this.Invalidate();
		base.OnGotFocus(e);
	}
	protected override void OnLostFocus(EventArgs e)
	{
		this.Invalidate();
		base.OnLostFocus(e);
	}
	protected override void OnPaint(PaintEventArgs pevent)
	{
		base.OnPaint(pevent);
		Graphics graphics = pevent.Graphics;
		if (this.Parent != null)
		{
			// Clearing with the parent's color paints over whatever base.OnPaint drew and fills
			// the corners left outside the rounded shape.
			graphics.Clear(this.Parent.BackColor);
		}
		Color color;
		// Hover lightening applies only while not pressed; pressing or leaving returns the fill to
		// BackColor.
		if (!this.isHovered || this.isPressed)
		{
			color = this.BackColor;
		}
		else
		{
			if (this.customColor == System.Drawing.Color.Empty)
			{
				color = DrawingExtensions.InterpolateColor(this.BackColor, Color.White, 30.0, true);
			}
			else
			{
				color = this.customColor;
			}
		}
		int radius;
		if (this.UseThickBorder)
		{
			radius = 7;
		}
		else
		{
			radius = 0;
		}

		Pen pen;
		if (!this.Focused)
		{
			pen = new Pen(color, (!this.UseThickBorder) ? 0 : 1);
		}
		else
		{
			// When focused the border is the fill blended toward black, which marks focus on the
			// outline.
			pen = new Pen(DrawingExtensions.InterpolateColor(color, Color.Black, 80.0, true), (!this.UseThickBorder) ? 0 : 1);
		}
		try
		{
			SolidBrush solidBrush = new SolidBrush(color);
			try
			{
				DrawingExtensions.PaintRoundedRectangle(graphics, solidBrush, pen, radius, CornerRadiusMode.Standard, this.ClientRectangle);
			}
			finally
			{
				if (solidBrush != null)
				{
					solidBrush.Dispose();
				}
			}
		}
		finally
		{
			if (pen != null)
			{
				pen.Dispose();
			}
		}
		// The fill color is passed as the text background so the text blends with the shape just
		// drawn.
		TextRenderer.DrawText(graphics, this.Text, this.Font, this.ClientRectangle, this.ForeColor, color, DrawingExtensions.GetTextFormatFlags(this.TextAlign, this.RightToLeft, false, false, true));
	}
}
