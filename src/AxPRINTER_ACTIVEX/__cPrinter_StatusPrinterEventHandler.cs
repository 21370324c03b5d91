/*
 * Handler signature for printer status events, with the AxcPrinter as sender.
 */
namespace AxPRINTER_ACTIVEX
{
	public delegate void __cPrinter_StatusPrinterEventHandler(object sender, __cPrinter_StatusPrinterEvent e);
}
