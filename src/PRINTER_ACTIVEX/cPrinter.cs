using System;
using System.Runtime.InteropServices;

namespace PRINTER_ACTIVEX
{
	/// <summary>
	/// The coclass interface of the component: its methods through _cPrinter, its events through
	/// __cPrinter_Event.
	/// </summary>
	[ComImport]
	[Guid("736cdf41-76b9-48bf-ac43-09cb7e9537f6")]
	[CoClass(typeof(cPrinterClass))]
	public interface cPrinter : _cPrinter, __cPrinter_Event
	{
	}
	/// <summary>
	/// The events of the source interface __cPrinter, as .NET events; __cPrinter_EventProvider
	/// joins them to the component's connection point.
	/// </summary>
	[ComEventInterface(typeof(__cPrinter), typeof(__cPrinter_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface __cPrinter_Event
	{
		event __cPrinter_StatusPrinterEventHandler StatusPrinter;

		event __cPrinter_StatusJobEventHandler StatusJob;

		event __cPrinter_ErrorEventHandler Error;
	}
	internal sealed partial class __cPrinter_EventProvider
	{
		event __cPrinter_StatusPrinterEventHandler __cPrinter_Event.StatusPrinter
		{
			add { this.add_StatusPrinter(value); }
			remove { this.remove_StatusPrinter(value); }
		}

		event __cPrinter_StatusJobEventHandler __cPrinter_Event.StatusJob
		{
			add { this.add_StatusJob(value); }
			remove { this.remove_StatusJob(value); }
		}

		event __cPrinter_ErrorEventHandler __cPrinter_Event.Error
		{
			add { this.add_Error(value); }
			remove { this.remove_Error(value); }
		}

		/// <summary>
		/// Releases what Init took: every sink still advised is unadvised, then the connection
		/// point is released.
		/// </summary>
#pragma warning disable CS0465
		private void Finalize()
#pragma warning restore CS0465
		{
			lock (this)
			{
				if (this.m_ConnectionPoint != null)
				{
					foreach (__cPrinter_SinkHelper sink in this.m_aEventSinkHelpers)
					{
						this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
					}
					ReleaseConnectionPoint(this.m_ConnectionPoint);
					this.m_ConnectionPoint = null;
					this.m_aEventSinkHelpers = null;
				}
			}
		}

		/// <summary>
		/// Only a COM object has a reference count to release; a connection point of managed code
		/// (as where there is no COM) is left to the garbage collector.
		/// </summary>
		private static void ReleaseConnectionPoint(object connectionPoint)
		{
			if (Marshal.IsComObject(connectionPoint))
			{
				Marshal.ReleaseComObject(connectionPoint);
			}
		}
	}
}
