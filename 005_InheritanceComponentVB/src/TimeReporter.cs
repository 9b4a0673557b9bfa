/*
 * Formats the current local time in the culture's long pattern with seconds or short pattern
 * without, and overrides ToString to prepend a fixed message to the base text.
 */
using Microsoft.VisualBasic;

namespace InheritanceComponentVB
{
    public class TimeReporter
    {
        public string GetTime(bool ShowSeconds)
        {
            if (ShowSeconds)
                return DateAndTime.Now.ToLongTimeString();
            else
            {
                return DateAndTime.Now.ToShortTimeString();
            }
        }

        public override string ToString()
        {
            string strBaseString;
            // Object.ToString yields the full type name, InheritanceComponentVB.TimeReporter.
            strBaseString = base.ToString();
            return "You have reached the overriding class.  The base class says: " + strBaseString;
        }
    }
}
