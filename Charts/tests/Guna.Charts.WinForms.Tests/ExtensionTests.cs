/*
 * Checks the array helpers that grow an array in place and the Rectangle helpers that widen or
 * narrow one side.
 */
using System.Drawing;
using Xunit;

public class ExtensionTests
{
    [Fact]
    public void AppendingInPlaceGrowsTheCallersArray()
    {
        int[] numbers = { 1 };
        // Both helpers take the array by ref, so the caller's variable ends up holding the grown
        // array.
        ArrayExtensions.AppendInPlace(ref numbers, 2);
        ArrayExtensions.AppendItemInPlace(ref numbers, 3);

        Assert.Equal(new[] { 1, 2, 3 }, numbers);
    }

    [Fact]
    public void ASingleAmountMovesBothEdgesOfASide()
    {
        var r = new Rectangle(10, 10, 20, 20);

        // One amount moves both edges: expanding by 2 takes X from 10 to 8 and Width from 20 to
        // 24. Shrinking does the reverse, Inflate matches Expand and Deflate matches Shrink.
        Assert.Equal(new Rectangle(8, 10, 24, 20), r.ExpandHorizontal(2));
        Assert.Equal(new Rectangle(10, 8, 20, 24), r.ExpandVertical(2));
        Assert.Equal(new Rectangle(12, 10, 16, 20), r.ShrinkHorizontal(2));
        Assert.Equal(new Rectangle(10, 12, 20, 16), r.ShrinkVertical(2));
        Assert.Equal(new Rectangle(8, 10, 24, 20), r.InflateHorizontal(2));
        Assert.Equal(new Rectangle(10, 12, 20, 16), r.DeflateVertical(2));
    }
}
