/*
 * Handler signature for error events, with the AxcPrinter as sender.
 */
namespace AxPRINTER_ACTIVEX
{
	public delegate void __cPrinter_ErrorEventHandler(object sender, __cPrinter_ErrorEvent e);
}
