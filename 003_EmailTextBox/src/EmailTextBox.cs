using System;
using System.Drawing;
using System.Windows.Forms;
namespace EmailTextBox
{
	/// <SUMMARY> 	
	/// Derived from the Standard TextBox Class
	/// any time the text changes we check to see whether it is an email address
	/// </SUMMARY>
	public class EmailTextBox : TextBox
	{
		
		public EmailTextBox()
		{
		}
		
		/// <summary>
		/// Until assigned, this holds the default Color.Empty, as does bbc.
		/// </summary>
		private Color gbc;
		/// <SUMMARY> 
		/// This is the BackColor to be used when the required characters are found
		/// </SUMMARY>
		/// <VALUE>Standard Color</VALUE>
		public Color GoodBackColor
		{
			get
			{
				return (gbc);
			}
			set
			{
				// The control is not recoloured here; the new colour shows only after the next
				// text change.
				gbc = value;
			}
		}

		private Color bbc;
		/// <SUMMARY> 
		/// This is the BackColor to be used when the required characters are not found</SUMMARY>
		/// <VALUE>Standard Color</VALUE>
		public Color BadBackColor
		{
			get
			{
				return (bbc);
			}
			set
			{
				bbc = value;
			}
		}
		
		/// <SUMMARY> 
		/// this overrides the OnTextChanged event and 
		/// sets the BackColor of the control depending on 
		/// whether the text is a valid email address
		/// </SUMMARY>
		/// <PARAM name="e">Standard values</PARAM>
		protected override void OnTextChanged(EventArgs e) {
			
			// let the base class do what it wants first
			base.OnTextChanged(e);
			
			// If the text contains the '@' and '.' character we assume it is a valid email address.
			if (((Text.IndexOf("@")!=-1)&(Text.IndexOf(".")!=-1)))
			{
				// Both characters may appear anywhere and in any order, so "a.b@" counts as good,
				// while empty text or text with only one of them gets the bad colour.
				this.BackColor = gbc;
			} else {
				this.BackColor = bbc;
			}
		}
	}
}
