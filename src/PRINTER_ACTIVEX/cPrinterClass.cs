/*
 * Exposes a COM printer control to .NET code. cPrinterClass forwards drawing, printing,
 * printer-selection and status calls to the COM object, and raises three events whose source
 * interface is __cPrinter. Subscribing to an event goes through __cPrinter_EventProvider, which
 * finds the component's connection point on first use, creates one __cPrinter_SinkHelper per
 * handler and advises it, keeping its cookie for the later unadvise. When the COM object fires an
 * event, every advised sink receives the call but forwards it only if it holds a delegate for that
 * event. The connection point and sink list are shared by all three events and are dropped once
 * the last sink of any kind is removed.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using VBA;

namespace PRINTER_ACTIVEX
{
	/// <summary>
	/// Callback object handed to the COM connection point; each instance carries exactly one
	/// non-null delegate, set by the matching add_ method, and silently ignores the other two event
	/// kinds.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class __cPrinter_SinkHelper : __cPrinter
	{
		public __cPrinter_StatusPrinterEventHandler m_StatusPrinterDelegate;

		public __cPrinter_StatusJobEventHandler m_StatusJobDelegate;

		public __cPrinter_ErrorEventHandler m_ErrorDelegate;

		/// <summary>
		/// Cookie returned by Advise; the remove_ methods pass it to Unadvise to detach this
		/// specific sink.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Called by the COM object for DispId 1; a sink registered for StatusJob or Error has a
		/// null delegate here and does nothing.
		/// </summary>
		public void StatusPrinter(string sStatus)
		{
			if (this.m_StatusPrinterDelegate != null)
			{
				this.m_StatusPrinterDelegate(sStatus);
			}
		}

		public void StatusJob(string sStatus)
		{
			if (this.m_StatusJobDelegate != null)
			{
				this.m_StatusJobDelegate(sStatus);
			}
		}

		/// <summary>
		/// Passes the error text and number through unchanged; the sink does not interpret either
		/// value.
		/// </summary>
		public void Error(string sErrStr, int lErrNumber)
		{
			if (this.m_ErrorDelegate != null)
			{
				this.m_ErrorDelegate(sErrStr, lErrNumber);
			}
		}

		/// <summary>
		/// Internal so only the event provider creates sinks; the cookie stays 0 until Advise fills
		/// it.
		/// </summary>
		internal __cPrinter_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_StatusPrinterDelegate = null;
			this.m_StatusJobDelegate = null;
			this.m_ErrorDelegate = null;
		}
	}
	internal sealed partial class __cPrinter_EventProvider : __cPrinter_Event, IDisposable
	{
		/// <summary>
		/// The COM component cast in the constructor; it is only queried, in Init, when the first
		/// handler is added.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Holds every advised sink of all three event kinds; null before the first add and again
		/// after the last remove.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Shared by all three events; null means not yet connected or fully released, which the
		/// add_ methods use as the signal to call Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Must run before Advise is called; it looks up the connection point and starts an empty
		/// sink list.
		/// </summary>
		private void Init()
		{
			// Same interface id as the Guid attribute on __cPrinter, so the connection point found
			// delivers StatusPrinter, StatusJob and Error calls.
			Guid eventInterfaceId = new Guid("015e0af3-d3e5-4a27-9342-910c90bd5143");
			this.m_ConnectionPointContainer.FindConnectionPoint(ref eventInterfaceId, out this.m_ConnectionPoint);
			this.m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Each call advises a new sink, so adding the same handler twice makes it run twice per
		/// event.
		/// </summary>
		public void add_StatusPrinter(__cPrinter_StatusPrinterEventHandler handler)
		{
			// Locking the provider keeps Init, Advise and the list update atomic with respect to
			// the other add_ and remove_ methods.
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__cPrinter_SinkHelper sink = new __cPrinter_SinkHelper();
				// The delegate is assigned after Advise; an event arriving in between reaches a
				// sink with a null delegate and is dropped.
				this.m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
				sink.m_StatusPrinterDelegate = handler;
				this.m_aEventSinkHelpers.Add(sink);
			}
		}

		/// <summary>
		/// Removes only the first sink whose StatusPrinter delegate equals the handler; a handler
		/// that is not registered is ignored without error.
		/// </summary>
		public void remove_StatusPrinter(__cPrinter_StatusPrinterEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					int index = 0;
					if (0 < count)
					{
						do
						{
							__cPrinter_SinkHelper sink = (__cPrinter_SinkHelper)this.m_aEventSinkHelpers[index];
							// Delegate equality compares target and method, so a new delegate
							// built from the same method and object still matches.
							if (sink.m_StatusPrinterDelegate != null && sink.m_StatusPrinterDelegate.Equals(handler))
							{
								// The sink leaves the list before Unadvise, so the list is already
								// updated even if Unadvise throws.
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
								// count was taken before RemoveAt and spans all event kinds, so
								// the connection is released only when this was the last sink of
								// any kind; with two StatusJob sinks and one StatusPrinter sink,
								// count is 3 and the connection stays open.
								if (count <= 1)
								{
									// After this the next add_ call runs Init again and gets a
									// fresh connection point.
									ReleaseConnectionPoint(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								// Stops after the first match, so a handler added twice needs two
								// remove calls.
								break;
							}
							else
							{
								index++;
							}
						}
						while (index < count);
					}
				}
			}
		}

		/// <summary>
		/// Same as add_StatusPrinter, except the sink carries a StatusJob delegate.
		/// </summary>
		public void add_StatusJob(__cPrinter_StatusJobEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__cPrinter_SinkHelper sink = new __cPrinter_SinkHelper();
				this.m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
				sink.m_StatusJobDelegate = handler;
				this.m_aEventSinkHelpers.Add(sink);
			}
		}

		/// <summary>
		/// Same search-and-release logic as remove_StatusPrinter, comparing StatusJob delegates.
		/// </summary>
		public void remove_StatusJob(__cPrinter_StatusJobEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					int index = 0;
					if (0 < count)
					{
						do
						{
							__cPrinter_SinkHelper sink = (__cPrinter_SinkHelper)this.m_aEventSinkHelpers[index];
							if (sink.m_StatusJobDelegate != null && sink.m_StatusJobDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
								if (count <= 1)
								{
									ReleaseConnectionPoint(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								break;
							}
							else
							{
								index++;
							}
						}
						while (index < count);
					}
				}
			}
		}

		/// <summary>
		/// Same as add_StatusPrinter, except the sink carries an Error delegate.
		/// </summary>
		public void add_Error(__cPrinter_ErrorEventHandler handler)
		{
			lock (this)
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				__cPrinter_SinkHelper sink = new __cPrinter_SinkHelper();
				this.m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
				sink.m_ErrorDelegate = handler;
				this.m_aEventSinkHelpers.Add(sink);
			}
		}

		/// <summary>
		/// Same search-and-release logic as remove_StatusPrinter, comparing Error delegates.
		/// </summary>
		public void remove_Error(__cPrinter_ErrorEventHandler handler)
		{
			lock (this)
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					int index = 0;
					if (0 < count)
					{
						do
						{
							__cPrinter_SinkHelper sink = (__cPrinter_SinkHelper)this.m_aEventSinkHelpers[index];
							if (sink.m_ErrorDelegate != null && sink.m_ErrorDelegate.Equals(handler))
							{
								this.m_aEventSinkHelpers.RemoveAt(index);
								this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
								if (count <= 1)
								{
									ReleaseConnectionPoint(this.m_ConnectionPoint);
									this.m_ConnectionPoint = null;
									this.m_aEventSinkHelpers = null;
								}
								break;
							}
							else
							{
								index++;
							}
						}
						while (index < count);
					}
				}
			}
		}

		/// <summary>
		/// The cast throws InvalidCastException if the component does not support connection
		/// points; no connection is made until a handler is added.
		/// </summary>
		public __cPrinter_EventProvider(object component)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)component;
		}

		public void Dispose()
		{
			this.Finalize();
			GC.SuppressFinalize(this);
		}
	}
	/// <summary>
	/// Dispatch-only event interface of the COM object; sinks are called by DispId 1, 2 and 3, so
	/// those ids must match the source.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("015e0af3-d3e5-4a27-9342-910c90bd5143")]
	public interface __cPrinter
	{
		/// <summary>
		/// PreserveSig keeps the signature as declared, with no HRESULT-to-exception translation on
		/// these callbacks.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1)]
		void StatusPrinter([In] [MarshalAs(UnmanagedType.BStr)] string sStatus);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void StatusJob([In] [MarshalAs(UnmanagedType.BStr)] string sStatus);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Error([In] [MarshalAs(UnmanagedType.BStr)] string sErrStr, [In] int lErrNumber);
	}
	/// <summary>
	/// Delegate types for the three events; marked not COM-visible because they are used only on
	/// the .NET side.
	/// </summary>
	[ComVisible(false)]
	public delegate void __cPrinter_ErrorEventHandler([In] [MarshalAs(UnmanagedType.BStr)] string sErrStr, [In] int lErrNumber);
	[ComVisible(false)]
	public delegate void __cPrinter_StatusJobEventHandler([In] [MarshalAs(UnmanagedType.BStr)] string sStatus);
	[ComVisible(false)]
	public delegate void __cPrinter_StatusPrinterEventHandler([In] [MarshalAs(UnmanagedType.BStr)] string sStatus);
	/// <summary>
	/// Dual interface carrying the control's methods; cPrinterClass implements it with the same
	/// DispIds, so both declarations must change together.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[Guid("736cdf41-76b9-48bf-ac43-09cb7e9537f6")]
	public interface _cPrinter
	{
		/// <summary>
		/// FormAdd, PictureBoxAdd and PictureFileAdd take their argument by reference, so the COM
		/// side may replace the caller's value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809432)]
		int FormAdd([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object cForm);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809433)]
		int PictureBoxAdd([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object cPictureBox);

		[DispId(1610809434)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int PictureFileAdd([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string sPictureFile);

		[DispId(1610809435)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int CircleAdd();

		[DispId(1610809436)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int TextAdd([In] [MarshalAs(UnmanagedType.BStr)] string sText);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809437)]
		int LineAdd();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809438)]
		int PrintData();

		/// <summary>
		/// The Optional attribute lets late-bound callers leave out the key.
		/// </summary>
		[DispId(1610809439)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int Init([In] [Optional] [MarshalAs(UnmanagedType.BStr)] string sKey);

		[DispId(1610809440)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int DeInit();

		[DispId(1610809442)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int PrintNextPage();

		/// <summary>
		/// Returns a VBA Collection object rather than a .NET collection.
		/// </summary>
		[DispId(1610809444)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Collection GetPrinters();

		[DispId(1610809445)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int SelectPrinter([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		/// <summary>
		/// The window handle is passed as a 32-bit int.
		/// </summary>
		[DispId(1610809449)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int PrintFile([In] [MarshalAs(UnmanagedType.BStr)] string sFile, [In] int hwnd);

		[DispId(1610809455)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int SetDefaultPrinter([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(1610809456)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		string GetDefaultPrinter();

		[DispId(1610809458)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		int StatusOpen([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809459)]
		int StatusClose();

		/// <summary>
		/// Takes an index and returns a string; how the index is bounded is decided by the COM
		/// object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809462)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetPrinterXVal([In] int lIndex);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809463)]
		int GetPrintersX();
	}
	/// <summary>
	/// ComImport class: creating it with new creates the COM object with this class id, and every
	/// method below runs in that object.
	/// </summary>
	[Guid("859759eb-4280-4ecf-af16-9a595c40d1b6")]
	[ComSourceInterfaces("PRINTER_ACTIVEX.__cPrinter\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FControl)]
	public class cPrinterClass : _cPrinter, cPrinter, __cPrinter_Event
	{
		[DispId(1610809432)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int FormAdd([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object cForm);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809433)]
		public virtual extern int PictureBoxAdd([In] [Out] [MarshalAs(UnmanagedType.IDispatch)] ref object cPictureBox);

		[DispId(1610809434)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PictureFileAdd([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string sPictureFile);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809435)]
		public virtual extern int CircleAdd();

		[DispId(1610809436)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int TextAdd([In] [MarshalAs(UnmanagedType.BStr)] string sText);

		[DispId(1610809437)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int LineAdd();

		[DispId(1610809438)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PrintData();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809439)]
		public virtual extern int Init([In] [Optional] [MarshalAs(UnmanagedType.BStr)] string sKey);

		[DispId(1610809440)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int DeInit();

		[DispId(1610809442)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int PrintNextPage();

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809444)]
		public virtual extern Collection GetPrinters();

		[DispId(1610809445)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int SelectPrinter([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809449)]
		public virtual extern int PrintFile([In] [MarshalAs(UnmanagedType.BStr)] string sFile, [In] int hwnd);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809455)]
		public virtual extern int SetDefaultPrinter([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[DispId(1610809456)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetDefaultPrinter();

		[DispId(1610809458)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int StatusOpen([In] [MarshalAs(UnmanagedType.BStr)] string sPrinterName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1610809459)]
		public virtual extern int StatusClose();

		[DispId(1610809462)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern string GetPrinterXVal([In] int lIndex);

		[DispId(1610809463)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern int GetPrintersX();

		/// <summary>
		/// Event add and remove go through the __cPrinter_Event interface, which
		/// __cPrinter_EventProvider implements, so each subscription advises its own sink.
		/// </summary>
		public virtual extern event __cPrinter_StatusPrinterEventHandler StatusPrinter;

		public virtual extern event __cPrinter_StatusJobEventHandler StatusJob;

		public virtual extern event __cPrinter_ErrorEventHandler Error;
	}
}
