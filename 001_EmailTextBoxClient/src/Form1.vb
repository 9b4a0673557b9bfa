''' <summary>
''' Starts a Windows Forms window from Main and beeps on every text change in either of its two text
''' boxes.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on its UI thread.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Beep()

    End Sub

    Private Sub EmailTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailTextBox1.TextChanged
        Beep()
    End Sub

End Class
