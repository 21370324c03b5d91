/*
 * Holds the printer status text passed to StatusPrinter for event handlers.
 */
namespace AxPRINTER_ACTIVEX
{
	public class __cPrinter_StatusPrinterEvent
	{
		public string sStatus;

		public __cPrinter_StatusPrinterEvent(string sStatus)
		{
			this.sStatus = sStatus;
		}
	}
}
