/*
 * Checks two custom controls through their private members, reached by reflection. ColorCheckBox
 * must paint its box in the checked colour, and WatermarkTextBox must keep its native cue window
 * attached to the inner TextBox after that box gets a new handle.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

public class ControlTests
{
    [Fact]
    public void ACheckedBoxIsFilledWithItsCheckedColour()
    {
        using (var box = new ColorCheckBox { Size = new Size(40, 20), CheckAlign = ContentAlignment.MiddleLeft, CheckedColor = Color.Red, UncheckedColor = Color.Blue, CheckMarkColor = Color.Red, Checked = true })
        using (var bitmap = new Bitmap(40, 20))
        {
            using (var graphics = Graphics.FromImage(bitmap))
            {
                // OnPaint is called directly with a Graphics for an offscreen bitmap, so no window
                // or message loop is needed.
                typeof(ColorCheckBox).GetMethod("OnPaint", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(box, new object[] { new PaintEventArgs(graphics, box.ClientRectangle) });
            }

            // Pixel (8, 10) lies inside the box drawn at the middle left. The check mark is red as
            // well, so the pixel is red whether it falls on the box or on the mark.
            Assert.Equal(Color.Red.ToArgb(), bitmap.GetPixel(8, 10).ToArgb());
        }
    }

    [Fact]
    public void TheCueFollowsTheTextBoxWhenItsHandleIsMadeAgain()
    {
        using (var box = new WatermarkTextBox())
        {
            var flags = BindingFlags.NonPublic | BindingFlags.Instance;
            var inner = (TextBox)typeof(WatermarkTextBox).GetField("txtBox", flags).GetValue(box);
            var cue = (NativeWindow)typeof(WatermarkTextBox).GetField("underlyingTextBox", flags).GetValue(box);

            // What a change of layout, such as RightToLeft on Windows, does to the inner box.
            typeof(Control).GetMethod("RecreateHandle", flags).Invoke(inner, null);

            Assert.NotEqual(IntPtr.Zero, cue.Handle);
            Assert.Equal(inner.Handle, cue.Handle);
        }
    }
}
