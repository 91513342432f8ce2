/*
 * A user control that hosts a borderless TextBox inside a rounded border it paints itself, and
 * shows placeholder text while the box is empty. The constructor builds the inner box, wraps its
 * native window in the nested CueBannerWindow, and forwards the box's mouse and focus events to
 * the outer control. That way hovering or focusing either one repaints the border. Layout is
 * recomputed when size, font or padding change, and the control's height always follows the inner
 * box. Text and cue settings pass through to the inner box and its wrapper, while border colours
 * are stored here and only trigger a repaint.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Windows.Forms;

[ToolboxItem(false)]
internal class WatermarkTextBox : UserControl
{

	/// <summary>
	/// Holds the cue text and colour that CueText and CueColor delegate to, so it must exist before
	/// those properties are used.
	/// </summary>
	private WatermarkTextBox.CueBannerWindow underlyingTextBox;

	/// <summary>
	/// Set by OnMouseEnter and OnMouseLeave, which also run for the inner box's forwarded mouse
	/// events.
	/// </summary>
	private bool isHovered;
	private IContainer components;

	private TextBox txtBox;

	private Color borderColor = SystemColors.ActiveBorder;

	private Color borderFocusColor = SystemColors.ActiveBorder;

	public WatermarkTextBox()
	{
		DoubleBuffered = true;
		InitializeComponents();
		// Must follow InitializeComponents, because the wrapper reads txtBox.Handle and subscribes
		// to the box's events.
		underlyingTextBox = new WatermarkTextBox.CueBannerWindow(txtBox);
		txtBox.MouseEnter += new EventHandler(TxtBox_MouseEnter);
		txtBox.MouseLeave += new EventHandler(TxtBox_MouseLeave);
		txtBox.GotFocus += new EventHandler(TxtBox_GotFocus);
		txtBox.LostFocus += new EventHandler(TxtBox_LostFocus);
		UpdateTextBoxPosition();
	}

	/// <summary>
	/// A double-click on the padding around the box selects all of its text.
	/// </summary>
	protected override void OnDoubleClick(EventArgs e)
	{
		txtBox.SelectAll();
		base.OnDoubleClick(e);
	}

	private void UpdateTextBoxPosition()
	{
		// Height is forced to the box height plus vertical padding. Setting it raises OnResize,
		// which calls this method again with the same height. Example: box height 13 and padding 5
		// top and 5 bottom gives Height 23.
		Height = txtBox.Height + Padding.Vertical;
		// Integer division centres the box: 23 / 2 - 13 / 2 = 11 - 6 = 5.
		txtBox.Top = Height / 2 - txtBox.Height / 2;
		// Only the left padding sets the position, so the right margin is whatever width remains.
		txtBox.Width = Width - Padding.Horizontal;
		txtBox.Left = Padding.Left;
	}

	protected override void OnResize(EventArgs e)
	{
		UpdateTextBoxPosition();
		base.OnResize(e);
	}

	protected override void OnMouseLeave(EventArgs e)
	{
		isHovered = false;
		Invalidate();
		base.OnMouseLeave(e);
	}

	protected override void OnMouseEnter(EventArgs e)
	{
		isHovered = true;
		Invalidate();
		base.OnMouseEnter(e);
	}

	protected override void OnGotFocus(EventArgs e)
	{
		Invalidate();
		base.OnGotFocus(e);
	}

	protected override void OnLostFocus(EventArgs e)
	{
		Invalidate();
		base.OnLostFocus(e);
	}

	protected override void OnPaint(PaintEventArgs e)
	{
        System.Drawing.Graphics graphics = e.Graphics;
		// Clearing to the parent's colour makes the area outside the rounded corners blend in.
		// Without a parent the control's own BackColor is used.
		graphics.Clear((Parent != null) ? Parent.BackColor : BackColor);
		// Colours are copied to the inner box on every paint, so a BackColor or ForeColor change
		// reaches it at the next repaint.
		txtBox.BackColor = BackColor;
		txtBox.ForeColor = ForeColor;
		int radius = 7;
        // The focus colour is used both when the inner box has focus and while the pointer is over
        // the control, because isHovered is set by mouse enter and leave.
        System.Drawing.Color color = (txtBox.Focused || isHovered) ? borderFocusColor : this.borderColor;
        // The pen colour comes from InterpolateColor applied to the chosen colour and black. The
        // nested finally blocks dispose the pen and brush even if painting throws.
        Pen pen = new System.Drawing.Pen(DrawingExtensions.InterpolateColor(color, Color.Black, 5d, true), 1f);
		try
		{
			SolidBrush solidBrush = new SolidBrush(BackColor);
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
		txtBox.Enabled = Enabled;
		HorizontalAlignment textAlign = txtBox.TextAlign;
		// Maps the box alignment to a top-row ContentAlignment for GetTextFormatFlags, with
		// TopLeft for any other value.
		ContentAlignment contentAlignment = ContentAlignment.TopLeft;
		if (textAlign == HorizontalAlignment.Left)
		{
			contentAlignment = ContentAlignment.TopLeft;
		}
		if (textAlign == HorizontalAlignment.Center)
		{
			contentAlignment = ContentAlignment.TopCenter;
		}
		if (textAlign == HorizontalAlignment.Right)
		{
			contentAlignment = ContentAlignment.TopRight;
		}
		TextRenderer.DrawText(graphics, Text, Font, txtBox.Bounds, ForeColor, BackColor, DrawingExtensions.GetTextFormatFlags(contentAlignment, RightToLeft, false, false, true));
		base.OnPaint(e);
	}

	/// <summary>
	/// Declares Window, the colour set in InitializeComponents, as the designer default.
	/// </summary>
	[DefaultValue(typeof(Color), "Window")]
	public override Color BackColor
	{
		get
		{
			return base.BackColor;
		}
		set
		{
			base.BackColor = value;
		}
	}

	/// <summary>
	/// The text lives only in the inner box, so reading and writing it reach txtBox directly.
	/// </summary>
	public override string Text
	{
		get
		{
			return txtBox.Text;
		}
		set
		{
			txtBox.Text = value;
		}
	}

	/// <summary>
	/// Shown in the designer as Text with a multiline editor, while storing through Text.
	/// </summary>
	[DisplayName("Text")]
	[Localizable(true)]
	[Editor(typeof(MultilineStringEditor), typeof(UITypeEditor))]
	public string MultilineText
	{
		get
		{
			return Text;
		}
		set
		{
			Text = value;
		}
	}

	public override Font Font
	{
		get
		{
			return base.Font;
		}
		set
		{
			// The inner box inherits this font, so its height can change, and layout is recomputed
			// only on a real change.
			if (Font != value)
			{
				base.Font = value;
				UpdateTextBoxPosition();
			}
		}
	}

	public Padding ContentPadding
	{
		get
		{
			return Padding;
		}
		set
		{
			// Unlike setting Padding directly, this relayouts at once instead of waiting for the
			// next resize.
			if (Padding != value)
			{
				Padding = value;
				UpdateTextBoxPosition();
			}
		}
	}

	[DefaultValue(typeof(Color), "ActiveBorder")]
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

	[DefaultValue(typeof(Color), "ActiveBorder")]
	public Color HoverBorderColor
	{
		get
		{
			return borderFocusColor;
		}
		set
		{
			if (borderFocusColor != value)
			{
				borderFocusColor = value;
				Invalidate();
			}
		}
	}

	[DefaultValue(typeof(Color), "GrayText")]
	public Color CueColor
	{
		get
		{
			return underlyingTextBox.CueColor;
		}
		set
		{
			if (underlyingTextBox.CueColor != value)
			{
				underlyingTextBox.CueColor = value;
			}
		}
	}

	[DefaultValue("")]
	public string CueText
	{
		get
		{
			return underlyingTextBox.CueText;
		}
		set
		{
			if (underlyingTextBox.CueText != value)
			{
				underlyingTextBox.CueText = value;
			}
		}
	}

	protected override void Dispose(bool disposing)
	{
		if (disposing && components != null)
		{
			components.Dispose();
		}
		base.Dispose(disposing);
	}

	private void InitializeComponents()
	{
		txtBox = new TextBox();
		SuspendLayout();
		// With no border on the box, the painted rounded rectangle is the only visible frame. The
		// location and size set here are replaced by UpdateTextBoxPosition.
		txtBox.BorderStyle = BorderStyle.None;
		txtBox.Location = new System.Drawing.Point(20, 13);
		txtBox.Name = "txtBox";
		txtBox.Size = new System.Drawing.Size(100, 13);
		txtBox.TabIndex = 0;
		AutoScaleMode = AutoScaleMode.Inherit;
		BackColor = SystemColors.Window;
		Controls.Add(txtBox);
		Name = "GunaTextBox";
		Size = new System.Drawing.Size(139, 38);
		ResumeLayout(false);
		PerformLayout();
	}

	/// <summary>
	/// These four handlers re-raise the box's events on the outer control so the border state
	/// follows the box.
	/// </summary>
	private void TxtBox_MouseEnter(object sender, EventArgs e)
	{
		OnMouseEnter(e);
	}

	private void TxtBox_GotFocus(object sender, EventArgs e)
	{
		OnGotFocus(e);
	}

	private void TxtBox_MouseLeave(object sender, EventArgs e)
	{
		OnMouseLeave(e);
	}

	private void TxtBox_LostFocus(object sender, EventArgs e)
	{
		OnLostFocus(e);
	}

	/// <summary>
	/// Subclasses the inner TextBox window so placeholder text can be drawn over it after its own
	/// message handling.
	/// </summary>
	private class CueBannerWindow : NativeWindow
	{
	    private TextBox textBox;
        private string cueText = "";
	    private Color cueColor = SystemColors.GrayText;

		public CueBannerWindow(TextBox textbox)
		{
			textBox = textbox;
			// Attaches to the box's current handle, and the HandleCreated and HandleDestroyed
			// handlers keep it attached if the handle is recreated.
			AssignHandle(textBox.Handle);
			// Text, mouse and leave events invalidate the box so the cue appears or disappears
			// with the text and is redrawn after clicks.
			textbox.TextChanged += new EventHandler(TextBox_TextChanged);
			textbox.MouseDown += new MouseEventHandler(TextBox_MouseDown);
			textbox.MouseUp += new MouseEventHandler(TextBox_MouseUp);
			textbox.MouseLeave += new EventHandler(TextBox_MouseLeave);
			textbox.HandleDestroyed += new EventHandler(TextBox_HandleDestroyed);
			textbox.HandleCreated += new EventHandler(TextBox_HandleCreated);
		}

		private void InvalidateTextBox()
		{
			if (textBox != null)
			{
				textBox.Invalidate();
			}
		}

		public string CueText
		{
			get
			{
				return cueText;
			}
			set
			{
				if (cueText != value)
				{
					cueText = value;
					InvalidateTextBox();
				}
			}
		}

		public Color CueColor
		{
			get
			{
				return cueColor;
			}
			set
			{
				if (cueColor != value)
				{
					cueColor = value;
					InvalidateTextBox();
				}
			}
		}

		public bool IsCueVisible
		{
			get
			{
				if (textBox == null)
				{
					return false;
				}
				// Null or empty box text with a non-empty cue shows the cue. Any typed character
				// hides it.
				return string.IsNullOrEmpty(textBox.Text) && !string.IsNullOrEmpty(cueText);
			}
		}

		public void DrawCue()
		{
			if (IsCueVisible)
			{
                System.Windows.Forms.TextFormatFlags flags = System.Windows.Forms.TextFormatFlags.Default;
                System.Windows.Forms.HorizontalAlignment textAlign = textBox.TextAlign;
				// In right-to-left layout Left and Right swap; Center stays centred.
				if (textBox.RightToLeft == RightToLeft.Yes)
				{
					if (textAlign == HorizontalAlignment.Left)
					{
						textAlign = HorizontalAlignment.Right;
					}
					else if (textAlign == HorizontalAlignment.Right)
					{
						textAlign = HorizontalAlignment.Left;
					}
				}
				if (textAlign == HorizontalAlignment.Left)
				{
					flags = System.Windows.Forms.TextFormatFlags.Default;
				}
				if (textAlign == HorizontalAlignment.Center)
				{
					flags = System.Windows.Forms.TextFormatFlags.HorizontalCenter;
				}
				if (textAlign == HorizontalAlignment.Right)
				{
					flags = System.Windows.Forms.TextFormatFlags.Right;
				}
				// When the box has no focus, NoPadding is added. When it has focus, Top is added
				// instead.
				flags |= (!textBox.Focused) ? System.Windows.Forms.TextFormatFlags.NoPadding : System.Windows.Forms.TextFormatFlags.Top;
				// Draws straight onto the box window through a short-lived Graphics that the using
				// block disposes.
				using (System.Drawing.Graphics graphics = textBox.CreateGraphics())
				{
					System.Windows.Forms.TextRenderer.DrawText(graphics, cueText, textBox.Font, textBox.ClientRectangle, cueColor, textBox.BackColor, flags);
				}
			}
		}

		protected override void WndProc(ref System.Windows.Forms.Message m)
		{
			base.WndProc(ref m);
		    // For message 15 the cue is drawn after base.WndProc returns, so it lands on top of
		    // whatever the box drew during that message.
		    if (m.Msg == 15)
		    {
		        DrawCue();
		    }
		}

		private void TextBox_TextChanged(object sender, EventArgs e)
		{
			textBox.Invalidate();
		}

		private void TextBox_MouseDown(object sender, MouseEventArgs e)
		{
			textBox.Invalidate();
		}

		private void TextBox_MouseUp(object sender, MouseEventArgs e)
		{
			textBox.Invalidate();
		}

		private void TextBox_MouseLeave(object sender, EventArgs e)
		{
			textBox.Invalidate();
		}

		/// <summary>
		/// When the text box handle goes away, the subclass is detached so this wrapper does not
		/// keep a dead handle; any exception from DestroyHandle is ignored. A new handle of the
		/// text box is subclassed again in TextBox_HandleCreated.
		/// </summary>
		private void TextBox_HandleDestroyed(object sender, EventArgs e)
		{
			ReleaseHandle();
			try
			{
				DestroyHandle();
			}
			catch
			{
			}
		}

		private void TextBox_HandleCreated(object sender, EventArgs e)
		{
			// Subclasses the new handle so cue drawing continues after the box recreates its
			// window.
			AssignHandle(textBox.Handle);
		}
	}
}
