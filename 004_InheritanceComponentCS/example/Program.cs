using System;

// Prints the time with and without seconds, then the reporter's own description.
class Program
{
    static void Main()
    {
        InheritanceComponentCS.TimeReporter reporter = new InheritanceComponentCS.TimeReporter();
        Console.WriteLine(reporter.GetTime(true));
        Console.WriteLine(reporter.GetTime(false));
        Console.WriteLine(reporter);
    }
}
