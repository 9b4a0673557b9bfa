/*
 * Checks both TimeReporter components: GetTime(true) gives the long time string, GetTime(false)
 * the short one, and ToString puts a fixed sentence before the base description, with one space or
 * two depending on the component.
 */
using System;
using Xunit;

public class TimeReporterTests
{
    [Fact]
    public void InheritanceComponentCS_TimeReporter()
    {
        var reporter = new InheritanceComponentCS.TimeReporter();
        AssertTimes(reporter.GetTime);
        Assert.Equal("You have reached the overriding class. The base class says: InheritanceComponentCS.TimeReporter", reporter.ToString());
    }

    [Fact]
    public void InheritanceComponentVB_TimeReporter()
    {
        var reporter = new InheritanceComponentVB.TimeReporter();
        AssertTimes(reporter.GetTime);
        Assert.Equal("You have reached the overriding class.  The base class says: InheritanceComponentVB.TimeReporter", reporter.ToString());
    }

    // The time is read just before and just after each call, so a clock tick between them can't fail it.
    static void AssertTimes(Func<bool, string> getTime)
    {
        string before = DateTime.Now.ToLongTimeString(), time = getTime(true);
        // Assert.Contains here requires time to equal one of the two readings; with before at
        // 10:15:59 and after at 10:16:00, either value passes.
        Assert.Contains(time, new[] { before, DateTime.Now.ToLongTimeString() });
        before = DateTime.Now.ToShortTimeString();
        time = getTime(false);
        Assert.Contains(time, new[] { before, DateTime.Now.ToShortTimeString() });
    }
}
