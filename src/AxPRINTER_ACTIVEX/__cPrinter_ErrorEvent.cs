/*
 * Carries an error message and its number from the Error callback to handlers.
 */
namespace AxPRINTER_ACTIVEX
{
	public class __cPrinter_ErrorEvent
	{
		public string sErrStr;

		public int lErrNumber;

		public __cPrinter_ErrorEvent(string sErrStr, int lErrNumber)
		{
			this.sErrStr = sErrStr;
			this.lErrNumber = lErrNumber;
		}
	}
}
