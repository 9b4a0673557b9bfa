using System;
using StructuredExceptionHandlingComponentCS;

// Runs MiddleFunction without and then with an exception; each run shows the component's two message boxes.
class Program
{
    [STAThread]
    static void Main()
    {
        ExceptionPropagationDemo demo = new ExceptionPropagationDemo();
        demo.MiddleFunction(false);
        try
        {
            demo.MiddleFunction(true);
        }
        catch (MyOwnException ex)
        {
            Console.WriteLine(ex.Message);
            Console.WriteLine(ex.Source);
            Console.WriteLine(ex.ExceptionTime);
        }
    }
}
