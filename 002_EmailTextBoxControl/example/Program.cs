using System;
using System.Windows.Forms;

// A window with one EmailTextBox: type into it to see its good and bad colours.
class Program
{
    [STAThread]
    static void Main()
    {
        Form form = new Form();
        form.Controls.Add(new EmailTextBoxControl.EmailTextBox());
        Application.Run(form);
    }
}
