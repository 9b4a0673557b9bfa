using System;

namespace InheritanceComponentCS
{
    public class TimeReporter
    {
        public TimeReporter()
        {
        }

        // return the time
        public string GetTime(bool ShowSeconds)
        {
            // Both branches use the current culture's time format; seconds appear only in the long
            // form.
            if (ShowSeconds)
            {
                return System.DateTime.Now.ToLongTimeString();
            }
            else
            {
                // don't show seconds
                return System.DateTime.Now.ToShortTimeString();
            }
        }

        // override the ToString function
        public override string ToString()
        {
            // get the base class's description of this object
            string s = base.ToString();

            // base.ToString() comes from Object, so s is the full type name, giving "...The base
            // class says: InheritanceComponentCS.TimeReporter".
            return "You have reached the overriding class. The base class says: " + s;
        }
    }
}
