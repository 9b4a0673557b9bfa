/*
 * A Windows Forms text box that recolors its background on every text change: GoodColor when the
 * text contains both "@" and ".", BadColor otherwise.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace EmailTextBoxControl {
    public class EmailTextBox :TextBox{
        private Color m_GoodColor = Color.LightGreen;
        private Color m_BadColor = Color.Pink;

        public Color GoodColor {
            get {
                return m_GoodColor;
            }
            set {
                m_GoodColor = value;
            }
        }

        public Color BadColor {
            get {
                return m_BadColor;
            }
            set {
                m_BadColor = value;
            }
        }

        protected override void OnTextChanged(EventArgs e) {
            // Only presence is tested, not order or position, so "a.b@" also gets GoodColor.
            if (Text.IndexOf("@") != -1 && Text.IndexOf(".") != -1) {
                BackColor = m_GoodColor;
            } else {
                BackColor = m_BadColor;
            }

            // The base call raises TextChanged after the color is set, so handlers already see the
            // new BackColor.
            base.OnTextChanged(e);
        }
    }
}
