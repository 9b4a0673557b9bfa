/*
 * Shows a message box when constructed and another when disposed, making the object's lifetime
 * visible on screen.
 */
using System;
using System.Windows.Forms;


namespace StructuredExceptionHandlingComponentCS
{
	public class MyOwnDisposableObject : IDisposable
	{
		public MyOwnDisposableObject()
		{
			MessageBox.Show("MyOwnDisposableObject created");
		}
	
		public void Dispose()
		{
			MessageBox.Show("MyOwnDisposableObject.Dispose( ) called");
		}
	}
}
