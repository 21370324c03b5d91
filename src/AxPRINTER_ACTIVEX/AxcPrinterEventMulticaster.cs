/*
 * Forwards the printer status, job status and error callbacks of the __cPrinter interface to the
 * owning AxcPrinter. Each callback's arguments are wrapped in an event object before the matching
 * event is raised.
 */
using System.Runtime.InteropServices;
using PRINTER_ACTIVEX;

namespace AxPRINTER_ACTIVEX
{
	[ClassInterface(ClassInterfaceType.None)]
	public class AxcPrinterEventMulticaster : __cPrinter
	{
		private AxcPrinter parent;

		public AxcPrinterEventMulticaster(AxcPrinter parent)
		{
			this.parent = parent;
		}

		public virtual void StatusPrinter(string sStatus)
		{
			__cPrinter_StatusPrinterEvent e = new __cPrinter_StatusPrinterEvent(sStatus);
			// The sender is the parent control, so handlers never see this multicaster.
			this.parent.RaiseOnStatusPrinter(this.parent, e);
		}

		public virtual void StatusJob(string sStatus)
		{
			__cPrinter_StatusJobEvent e = new __cPrinter_StatusJobEvent(sStatus);
			this.parent.RaiseOnStatusJob(this.parent, e);
		}

		public virtual void Error(string sErrStr, int lErrNumber)
		{
			__cPrinter_ErrorEvent e = new __cPrinter_ErrorEvent(sErrStr, lErrNumber);
			this.parent.RaiseOnError(this.parent, e);
		}
	}
}
