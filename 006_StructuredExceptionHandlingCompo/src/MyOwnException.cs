/*
 * Exception type whose three constructors each record the local time it was created, exposed
 * read-only through ExceptionTime.
 */
using System;

namespace StructuredExceptionHandlingComponentCS
{
	public class MyOwnException : Exception
		{
#region Member variables
		/// <summary>
		/// Set only in the constructors, so it holds when the exception object was built, not when
		/// it was thrown.
		/// </summary>
		private DateTime m_ExceptionTime;
#endregion
#region Properties
		public System.DateTime ExceptionTime
		{
			 get { return m_ExceptionTime; }
		}
#endregion (Property accessor functions)
#region Listing 2.15 – constructors
		public MyOwnException()
		{
			m_ExceptionTime = DateTime.Now;
		}

		public MyOwnException(string msg) : base(msg)
		{
			m_ExceptionTime = DateTime.Now;
		}

		public MyOwnException(string msg, Exception inner) : base(msg, inner)
		{
			m_ExceptionTime = DateTime.Now;
		}
#endregion
		}
}
