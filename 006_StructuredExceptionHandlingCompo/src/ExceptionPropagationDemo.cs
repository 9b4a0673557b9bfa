using System;   // The Exception class is in the System namespace, so it's necessary to include a "using" 
				// statement so that we can compile code that references the Exception class without 
				// specifying the fully-qualified path

namespace StructuredExceptionHandlingComponentCS
{
	public class ExceptionPropagationDemo
	{
		public ExceptionPropagationDemo()
		{
		}

		#region MiddleFunction( ) and BottomFunction( ) - Listing 2.11
		/// <summary>
		/// Has no catch, so any exception from BottomFunction passes on to the caller.
		/// </summary>
		public void MiddleFunction(bool bThrowException)
		{
			MyOwnDisposableObject objMyDisp = null;
			try
			{
				objMyDisp = new MyOwnDisposableObject();
				BottomFunction(bThrowException);
			}
			finally
			{
				// Runs whether or not BottomFunction throws, so the dispose message appears before
				// a thrown exception leaves this method. If the constructor throws, objMyDisp
				// stays null and this call fails, replacing the original exception.
				objMyDisp.Dispose();
			}
		}

		public void BottomFunction(bool bThrowException)
		{
			if (bThrowException == true) 
			{
				// Create an exception object, supply some specific information (the message
				// is a bit Captain Obvious, but it's for illustrative purposes only)

				MyOwnException objEx = new MyOwnException("Exception thrown by BottomFunction");
		
				// Set the Exception.Source property.  This string is supposed to contain 
				// the actual assembly that raised the exception; however, we aren't about to
				// bother to retrieve this information at run time, so the string is made up.
				objEx.Source = "Understanding Microsoft.NET Chapter 2 ExceptionComponent";
				throw objEx;
			}
		}
		#endregion
	}
}
