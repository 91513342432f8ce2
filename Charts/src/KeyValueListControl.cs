/*
 * Shows string pairs as fixed-height rows, with the key at the left and the value from x = 110,
 * and a thin gray separator under each row. AddItem stores pairs in a dictionary and resizes the
 * control to fit every row. OnPaint walks the same dictionary and moves three rectangles down one
 * row per entry.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

[ToolboxItem(false)]
internal class KeyValueListControl : Control
{
	public KeyValueListControl()
	{
		SetStyle(ControlStyles.ResizeRedraw, true);
		DoubleBuffered = true;
		SetStyle(ControlStyles.Selectable, false);
	}

	private Dictionary<string, string> items = new Dictionary<string, string>();

	public void AddItem(string key, string value)
	{
		// With a 15-pixel font each row is 29 pixels, so three items make the control 87 high; a
		// repeated key overwrites its value and leaves the height unchanged.
		int rowHeight = Font.Height + 14;
		items[key] = value;
		Height = rowHeight * items.Count;
	}

	private void DrawSeparator(Graphics graphics, Rectangle rectangle)
	{
		using (SolidBrush separatorBrush = new SolidBrush(Color.FromArgb(237, 237, 237)))
		{
			graphics.FillRectangle(separatorBrush, rectangle);
		}
	}

	protected override void OnPaint(PaintEventArgs e)
	{
		Graphics graphics = e.Graphics;
		int rowHeight = Font.Height + 14;
		Rectangle separatorRectangle = new Rectangle(0, rowHeight, Width, 1);
		Rectangle keyRectangle = new Rectangle(5, 0, Width, rowHeight);
		Rectangle valueRectangle = new Rectangle(110, 0, Width - 110, rowHeight);
		TextFormatFlags textFlags = ContentLayoutHelpers.GetTextFormatFlags(ContentAlignment.MiddleLeft, RightToLeft.No, true, false, false);
		foreach (KeyValuePair<string, string> item in items)
		{
			TextRenderer.DrawText(graphics, item.Key + "  ", Font, keyRectangle, ContentLayoutHelpers.InterpolateColor(ForeColor, Color.White, 100.0, true), BackColor, textFlags);
			// Rows with an empty key draw the value one point larger in bold, in ForeColor if the
			// value contains "vs" and in Tomato otherwise.
			if (item.Key == "")
			{
				using (Font boldFont = new Font(Font.Name, Font.Size + 1f, FontStyle.Bold))
				{
					TextRenderer.DrawText(graphics, item.Value, boldFont, valueRectangle, item.Value.Contains("vs") ? ForeColor : Color.Tomato, BackColor, textFlags);
				}
			}
			else
			{
				TextRenderer.DrawText(graphics, item.Value, Font, valueRectangle, ForeColor, BackColor, textFlags);
			}
			DrawSeparator(graphics, separatorRectangle);
			separatorRectangle.Y += rowHeight;
			keyRectangle.Y += rowHeight;
			valueRectangle.Y += rowHeight;
		}
		base.OnPaint(e);
	}
}
