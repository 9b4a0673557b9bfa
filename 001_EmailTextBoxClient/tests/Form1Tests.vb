''' <summary>
''' Checks that the form's email box recolors its background when its text changes from a
''' well-formed address to malformed text.
''' </summary>
Public Class Form1Tests

    <Fact()> Public Sub EmailTextBox1_TurnsGoodOrBad()
        Using form As New EmailTextBoxClient.Form1
            Assert.NotNull(form.Controls("TextBox1"))
            Dim box = form.Controls("EmailTextBox1")
            ' The color is read right after setting Text, so the change must happen at once, with
            ' no message loop running.
            box.Text = "me@example.com"
            Assert.Equal(Color.FromArgb(192, 255, 192), box.BackColor)
            box.Text = "abc"
            Assert.Equal(Color.Red, box.BackColor)
        End Using
    End Sub

End Class
