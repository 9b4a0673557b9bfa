/*
 * Tests two email text boxes: which back colour each picks for a valid or invalid address, and
 * that the colour is already set when TextChanged subscribers run.
 */
using System.Drawing;
using Xunit;

public class EmailTextBoxTests
{
    [Fact]
    public void EmailTextBoxControl_ColoursWithDefaultsBeforeHandlersRun()
    {
        var box = new EmailTextBoxControl.EmailTextBox();
        Color seen = Color.Empty;
        // The handler copies BackColor at the moment TextChanged fires, so the asserts show the
        // colour was chosen before this subscriber ran.
        box.TextChanged += (s, e) => seen = box.BackColor;
        box.Text = "me@example.com";
        Assert.Equal(Color.LightGreen, seen);
        box.Text = "abc";
        Assert.Equal(Color.Pink, seen);
    }

    [Theory]
    [InlineData("me@example.com", true)]
    [InlineData("me@example", false)]
    [InlineData("example.com", false)]
    public void EmailTextBox_NeedsBothAtAndDot(string text, bool good)
    {
        var box = new global::EmailTextBox.EmailTextBox { GoodBackColor = Color.Green, BadBackColor = Color.Red };
        box.Text = text;
        Assert.Equal(good ? Color.Green : Color.Red, box.BackColor);
    }
}
