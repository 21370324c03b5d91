/*
 * Handler signature for job status events, with the AxcPrinter as sender.
 */
namespace AxPRINTER_ACTIVEX
{
	public delegate void __cPrinter_StatusJobEventHandler(object sender, __cPrinter_StatusJobEvent e);
}
