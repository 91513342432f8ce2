/*
 * Draws a checkbox entirely by hand: a rounded box sized by CheckSize and placed by CheckAlign, a
 * two-segment check mark when checked, and the text in the space beside the box. Each color and
 * size property repaints only when its value changes. OnPaint clears what the base CheckBox drew,
 * then derives the box, mark and text rectangles from the client area through
 * ContentLayoutHelpers.
 */
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

[ToolboxItem(false)]
internal class ColorCheckBox : CheckBox
{
	public Color UncheckedColor
	{
		get
		{
			return uncheckedColor;
		}
		set
		{
			// Skipping Invalidate for an unchanged value avoids needless repaints, and every
			// property below follows the same pattern.
			if (uncheckedColor != value)
			{
				uncheckedColor = value;
				Invalidate();
			}
		}
	}

	public Color CheckedColor
	{
		get
		{
			return checkedColor;
		}
		set
		{
			if (checkedColor != value)
			{
				checkedColor = value;
				Invalidate();
			}
		}
	}

	public Color FillColor
	{
		get
		{
			return fillColor;
		}
		set
		{
			if (fillColor != value)
			{
				fillColor = value;
				Invalidate();
			}
		}
	}

	public Color BorderColor
	{
		get
		{
			return borderColor;
		}
		set
		{
			if (borderColor != value)
			{
				borderColor = value;
				Invalidate();
			}
		}
	}

	public Size CheckSize
	{
		get
		{
			return checkSize;
		}
		set
		{
			if (checkSize != value)
			{
				checkSize = value;
				Invalidate();
			}
		}
	}

	public Color CheckMarkColor
	{
		get
		{
			return checkMarkColor;
		}
		set
		{
			if (checkMarkColor != value)
			{
				checkMarkColor = value;
				Invalidate();
			}
		}
	}

	private Size checkSize = new Size(16, 16);

	private Color uncheckedColor = Color.FromArgb(132, 62, 249);

	private Color checkedColor = Color.FromArgb(132, 62, 249);

	private Color fillColor = Color.White;

	private Color borderColor = Color.Gainsboro;

	private Color checkMarkColor = Color.White;

	protected override void OnPaint(PaintEventArgs pevent)
	{
		base.OnPaint(pevent);
		Graphics graphics = pevent.Graphics;
		Rectangle boxRectangle = ContentLayoutHelpers.AlignInRectangle(ClientRectangle, CheckSize, CheckAlign);
		Rectangle markRectangle = ContentLayoutHelpers.Deflate(boxRectangle, 4);
		int spacing = 3;
		// A checked box is filled and bordered in checkedColor, and an unchecked one uses
		// fillColor and borderColor.
		Color boxFillColor = (Checked ? checkedColor : fillColor);
		Color boxBorderColor = (Checked ? checkedColor : borderColor);
		// Clearing after base.OnPaint erases the standard glyph and text, so only the drawing
		// below shows.
		graphics.Clear(BackColor);
		// While focused, the border color is passed through InterpolateColor with black.
		Color penColor = (Focused ? ContentLayoutHelpers.InterpolateColor(boxBorderColor, Color.Black, 80.0, true) : boxBorderColor);
		using (Pen borderPen = new Pen(penColor))
		{
			using (SolidBrush fillBrush = new SolidBrush(boxFillColor))
			{
				ContentLayoutHelpers.DrawRoundedBorder(graphics, fillBrush, borderPen, spacing, ToggleState.Off, boxRectangle);
			}
		}
		if (Checked)
		{
			// For a mark rectangle at (10,10) sized 8x8 the points are (9,14), (12,16) and
			// (17,10), giving a short stroke down and a long stroke up to the top right.
			PointF[] markPoints = new PointF[]
			{
				new PointF(markRectangle.X - 1f, markRectangle.Y + markRectangle.Height / 2f),
				new PointF(markRectangle.X + markRectangle.Width / 2f - 2f, markRectangle.Y + markRectangle.Height - 2f),
				new PointF(markRectangle.X + markRectangle.Width - 1f, markRectangle.Y)
			};
			using (SolidBrush markBrush = new SolidBrush(checkMarkColor))
			{
				using (Pen markPen = new Pen(markBrush, 1.5f))
				{
					graphics.SmoothingMode = SmoothingMode.AntiAlias;
					for (int i = 0; i < markPoints.Length - 1; i++)
					{
						graphics.DrawLine(markPen, markPoints[i], markPoints[i + 1]);
					}
				}
			}
		}
		// Row tests run before column tests, so an alignment matching both reserves vertical
		// space, and one matching neither leaves the text the whole client area.
		Rectangle textRectangle = ClientRectangle;
		if (ContentLayoutHelpers.IsTopRow(CheckAlign))
		{
			// With the default 16x16 box this passes 16 + 3 = 19.
			textRectangle = ContentLayoutHelpers.DeflateVertical(this.ClientRectangle, checkSize.Height + spacing, 0);
		}
		else if (ContentLayoutHelpers.IsBottomRow(CheckAlign))
		{
			textRectangle = ContentLayoutHelpers.DeflateVertical(this.ClientRectangle, 0, checkSize.Height + spacing);
		}
		else if (ContentLayoutHelpers.IsLeftColumn(CheckAlign))
		{
			textRectangle = ContentLayoutHelpers.DeflateHorizontal(this.ClientRectangle, checkSize.Width + spacing, 0);
		}
		else if (ContentLayoutHelpers.IsRightColumn(CheckAlign))
		{
			textRectangle = ContentLayoutHelpers.DeflateHorizontal(this.ClientRectangle, 0, checkSize.Width + spacing);
		}
		TextRenderer.DrawText(graphics, Text, Font, textRectangle, ForeColor, BackColor, ContentLayoutHelpers.GetTextFormatFlags(TextAlign, RightToLeft, false, false, true));
	}
}
