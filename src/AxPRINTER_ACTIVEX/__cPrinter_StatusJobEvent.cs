/*
 * Holds the job status text passed to StatusJob for event handlers.
 */
namespace AxPRINTER_ACTIVEX
{
	public class __cPrinter_StatusJobEvent
	{
		public string sStatus;

		public __cPrinter_StatusJobEvent(string sStatus)
		{
			this.sStatus = sStatus;
		}
	}
}
