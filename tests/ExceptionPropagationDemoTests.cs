/*
 * Tests that MiddleFunction shows exactly two boxes both when it returns and when it throws
 * MyOwnException, and that the exception carries its message, source, construction time and inner
 * exception; a timer closes the boxes so the tests need no clicks.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using StructuredExceptionHandlingComponentCS;
using Xunit;

public class ExceptionPropagationDemoTests
{
    // Closes each message box as it opens, so no test waits for a click; returns how many it closed.
    static int CloseBoxesDuring(Action action)
    {
        int closed = 0;
        using (var timer = new Timer { Interval = 100 })
        {
            timer.Tick += (s, e) =>
            {
                // ToArray copies the open forms first, because closing a form while enumerating
                // Application.OpenForms would change the collection under the loop.
                foreach (Form box in Application.OpenForms.Cast<Form>().ToArray())
                {
                    box.Close();
                    closed++;
                }
            };
            timer.Start();
            action();
        }
        return closed;
    }

    [Fact]
    public void MiddleFunction_ShowsCreateAndDisposeBoxesBeforeReturningOrThrowing()
    {
        var demo = new ExceptionPropagationDemo();
        Assert.Equal(2, CloseBoxesDuring(() => demo.MiddleFunction(false)));
        // start is read before the throwing call, so the range asserted later brackets the moment
        // the exception was built.
        DateTime start = DateTime.Now;
        MyOwnException caught = null;
        // Assert.Throws runs inside the closer so the boxes shown before the throw are closed too;
        // its result is kept in caught for the asserts that follow.
        Assert.Equal(2, CloseBoxesDuring(() => caught = Assert.Throws<MyOwnException>(() => demo.MiddleFunction(true))));
        Assert.Equal("Exception thrown by BottomFunction", caught.Message);
        Assert.Equal("Understanding Microsoft.NET Chapter 2 ExceptionComponent", caught.Source);
        Assert.InRange(caught.ExceptionTime, start, DateTime.Now);
    }

    [Fact]
    public void MyOwnException_StampsConstructionTimeAndKeepsInner()
    {
        var inner = new InvalidOperationException();
        DateTime before = DateTime.Now;
        var ex = new MyOwnException("message", inner);
        Assert.InRange(ex.ExceptionTime, before, DateTime.Now);
        Assert.Same(inner, ex.InnerException);
    }
}
