/*
 * Wraps the printer COM component as a Windows Forms control. Each property and method fetches the
 * component through Ocx, which throws until one is attached, and passes the call on, turning the
 * component's OLE_COLOR numbers into Color and its StdFont into Font. On Windows NT the base
 * AxHost creates the component, hands it over through AttachInterfaces and calls CreateSink. On
 * other platforms CreateHandle creates it by ProgId and calls CreateSink itself. CreateSink
 * advises a multicaster on the __cPrinter connection point, and the internal Raise methods let
 * that multicaster fire the public events.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using PRINTER_ACTIVEX;

namespace AxPRINTER_ACTIVEX
{
	/// <summary>
	/// Hosts the printer component in Windows Forms. Every property and method is forwarded to the
	/// component's interface; the component's events come back through AxcPrinterEventMulticaster.
	/// </summary>
	[AxHost.Clsid("{859759eb-4280-4ecf-af16-9a595c40d1b6}")]
	public class AxcPrinter : AxHost
	{
		/// <summary>
		/// Null until AttachInterfaces or the non-NT branch of CreateHandle sets it, and every
		/// public member goes through Ocx, which checks it.
		/// </summary>
		private cPrinter___v0 ocx;

		/// <summary>
		/// The sink that CreateSink advised. Each run of CreateSink makes a new one.
		/// </summary>
		private AxcPrinterEventMulticaster eventMulticaster;

		/// <summary>
		/// Set by CreateSink and cleared by DetachSink, so a second DetachSink finds null and does
		/// nothing.
		/// </summary>
		private IConnectionPoint connectionPoint;

		/// <summary>
		/// The number Advise returned for this sink. Unadvise needs it to remove the same sink, and
		/// it means something only while connectionPoint is non-null.
		/// </summary>
		private int cookie;

		/// <summary>
		/// The string is the CLSID of the attribute above without its braces; AxHost uses it to
		/// create the component when the base path runs.
		/// </summary>
		public AxcPrinter() : base("859759eb-4280-4ecf-af16-9a595c40d1b6")
		{
		}

		/// <summary>
		/// StatusPrinter, StatusJob and Error are fired only through the Raise methods at the end
		/// of the class; a status that arrives with no handler attached is dropped.
		/// </summary>
		public event __cPrinter_StatusPrinterEventHandler StatusPrinter;

		public event __cPrinter_StatusJobEventHandler StatusJob;

		public event __cPrinter_ErrorEventHandler Error;

		/// <summary>
		/// The component, or InvalidActiveXStateException while there is none, as an AxHost
		/// wrapper throws for a member used before the control is created.
		/// </summary>
		private cPrinter___v0 Ocx(ActiveXInvokeKind kind, [CallerMemberName] string name = null)
		{
			// CallerMemberName fills name with the member that called, e.g. "FormX" for the FormX
			// getter or "PrintData" for that method, so the exception names what was used too
			// early.
			if (this.ocx == null)
			{
				throw new InvalidActiveXStateException(name, kind);
			}
			return this.ocx;
		}

		public virtual int FormX
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).FormX; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).FormX = value; }
		}

		public virtual int FormY
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).FormY; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).FormY = value; }
		}

		/// <summary>
		/// The argument is passed by ref, so whatever the component writes to it reaches the
		/// caller's variable.
		/// </summary>
		public virtual int FormAdd(ref object cForm)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).FormAdd(ref cForm);
		}

		public virtual int PictureX
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PictureX; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PictureX = value; }
		}

		public virtual int PictureY
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PictureY; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PictureY = value; }
		}

		public virtual int PictureBoxAdd(ref object cPictureBox)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).PictureBoxAdd(ref cPictureBox);
		}

		public virtual int PictureFileAdd(ref string sPictureFile)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).PictureFileAdd(ref sPictureFile);
		}

		/// <summary>
		/// Colours are OLE_COLOR values on the component's side; ColorTranslator converts them
		/// (AxHost's own converters are not implemented everywhere).
		/// </summary>
		public virtual Color CircleColor
		{
			// FromOle reads the low byte as red: 0x0000FF gives Color.Red and 0xFF0000 gives
			// Color.Blue. The cast to int keeps the uint's bits, so the colour round-trips through
			// the setter.
			get { return ColorTranslator.FromOle((int)this.Ocx(ActiveXInvokeKind.PropertyGet).CircleColor); }
			// The cast to uint keeps the bits of ToOle's int in the default unchecked context:
			// Color.Red becomes 255.
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleColor = (uint)ColorTranslator.ToOle(value); }
		}

		public virtual double CircleAspect
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleAspect; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleAspect = value; }
		}

		public virtual int CircleEnd
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleEnd; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleEnd = value; }
		}

		public virtual int CircleStart
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleStart; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleStart = value; }
		}

		public virtual int CircleRadius
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleRadius; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleRadius = value; }
		}

		public virtual int CircleX
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleX; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleX = value; }
		}

		public virtual int CircleY
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleY; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleY = value; }
		}

		public virtual eCircleFillStyle CircleFillStyle
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).CircleFillStyle; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).CircleFillStyle = value; }
		}

		public virtual int CircleAdd()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).CircleAdd();
		}

		public virtual int TextX
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).TextX; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).TextX = value; }
		}

		public virtual int TextY
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).TextY; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).TextY = value; }
		}

		public virtual int TextWidth
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).TextWidth; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).TextWidth = value; }
		}

		public virtual int TextHeight
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).TextHeight; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).TextHeight = value; }
		}

		public virtual int TextAdd(string sText)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).TextAdd(sText);
		}

		public virtual ePrintOrientation PrintOrientation
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrintOrientation; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PrintOrientation = value; }
		}

		public virtual ePrintQuality PrintQuality
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrintQuality; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PrintQuality = value; }
		}

		public virtual ePrintPaperBin PrintPaperBin
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrintPaperBin; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PrintPaperBin = value; }
		}

		public virtual ePaperSize PrintPaperSize
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrintPaperSize; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PrintPaperSize = value; }
		}

		/// <summary>
		/// Read-only: the device context is only ever taken from the component.
		/// </summary>
		public virtual int PrinterHDC
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrinterHDC; }
		}

		public virtual int LineX1
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).LineX1; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineX1 = value; }
		}

		public virtual int LineX2
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).LineX2; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineX2 = value; }
		}

		public virtual int LineY1
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).LineY1; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineY1 = value; }
		}

		public virtual int LineY2
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).LineY2; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineY2 = value; }
		}

		public virtual Color LineColor
		{
			get { return ColorTranslator.FromOle((int)this.Ocx(ActiveXInvokeKind.PropertyGet).LineColor); }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineColor = (uint)ColorTranslator.ToOle(value); }
		}

		public virtual int LineWidth
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).LineWidth; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).LineWidth = value; }
		}

		public virtual int LineAdd()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).LineAdd();
		}

		public virtual int PrintData()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).PrintData();
		}

		public virtual int Init(string sKey)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).Init(sKey);
		}

		public virtual int DeInit()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).DeInit();
		}

		public virtual int PrintNextPage()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).PrintNextPage();
		}

		/// <summary>
		/// The component's collection object is returned as is. A VBA collection counts its items
		/// from 1.
		/// </summary>
		public virtual VBA.Collection GetPrinters()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).GetPrinters();
		}

		public virtual int SelectPrinter(string sPrinterName)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).SelectPrinter(sPrinterName);
		}

		/// <summary>
		/// The component's StdFont read as a Font. On set, the Font's values are copied onto the
		/// component's StdFont, and that object is handed back (no StdFont can be made without COM).
		/// </summary>
		public virtual Font TextFont
		{
			get
			{
				// Name and Size come straight from the StdFont. Size is a decimal in points there,
				// and a Font made from a float size is in points too, so a StdFont of size 10
				// gives a 10-point Font.
				stdole.StdFont font = this.Ocx(ActiveXInvokeKind.PropertyGet).TextFont;
				// Regular is 0, so a false flag adds nothing: Bold and Underline set give Bold |
				// Underline.
				FontStyle style = (font.Bold ? FontStyle.Bold : FontStyle.Regular) | (font.Italic ? FontStyle.Italic : FontStyle.Regular)
					| (font.Underline ? FontStyle.Underline : FontStyle.Regular) | (font.Strikethrough ? FontStyle.Strikeout : FontStyle.Regular);
				// Each read makes a new Font. Changing that object never reaches the component;
				// only assigning TextFont does.
				return new Font(font.Name, (float)font.Size, style);
			}
			set
			{
				// The component is fetched once, so the font is read from and written back to the
				// same object.
				cPrinter___v0 component = this.Ocx(ActiveXInvokeKind.PropertySet);
				stdole.StdFont font = component.TextFont;
				font.Name = value.Name;
				// SizeInPoints, not Size, so a Font made in pixels or another unit still gives the
				// StdFont its size in points.
				font.Size = (decimal)value.SizeInPoints;
				font.Bold = value.Bold;
				font.Italic = value.Italic;
				font.Underline = value.Underline;
				font.Strikethrough = value.Strikeout;
				component.TextFont = font;
			}
		}

		public virtual Color TextColor
		{
			get { return ColorTranslator.FromOle((int)this.Ocx(ActiveXInvokeKind.PropertyGet).TextColor); }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).TextColor = (uint)ColorTranslator.ToOle(value); }
		}

		public virtual int PrintFile(string sFile, int hwnd)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).PrintFile(sFile, hwnd);
		}

		public virtual int PrintCopies
		{
			get { return this.Ocx(ActiveXInvokeKind.PropertyGet).PrintCopies; }
			set { this.Ocx(ActiveXInvokeKind.PropertySet).PrintCopies = value; }
		}

		public virtual int SetDefaultPrinter(string sPrinterName)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).SetDefaultPrinter(sPrinterName);
		}

		public virtual string GetDefaultPrinter()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).GetDefaultPrinter();
		}

		public virtual int StatusOpen(string sPrinterName)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).StatusOpen(sPrinterName);
		}

		public virtual int StatusClose()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).StatusClose();
		}

		public virtual string GetPrinterXVal(int lIndex)
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).GetPrinterXVal(lIndex);
		}

		public virtual int GetPrintersX()
		{
			return this.Ocx(ActiveXInvokeKind.MethodInvoke).GetPrintersX();
		}

		/// <summary>
		/// Where there is no COM, AxHost cannot create the control's window, so the component is
		/// made by its ProgId, attached and sunk here, and the control keeps no window of its own.
		/// </summary>
		protected override void CreateHandle()
		{
			// Any other value of Platform (Unix under Mono, for instance) takes the branch below.
			if (Environment.OSVersion.Platform == PlatformID.Win32NT)
			{
				base.CreateHandle();
			}
			else if (this.ocx == null)
			{
				// CreateObject finds the class by its ProgId. The cast throws InvalidCastException
				// if the object lacks cPrinter___v0, and the outer check on ocx means repeated
				// calls make only one component and one sink.
				this.ocx = (cPrinter___v0)Interaction.CreateObject("PRINTER_ACTIVEX.cPrinter");
				// Must follow the assignment, since CreateSink casts ocx to
				// IConnectionPointContainer.
				this.CreateSink();
			}
		}

		protected override void AttachInterfaces()
		{
			// GetOcx gives the object the base created. The cast throws if it lacks the interface.
			this.ocx = (cPrinter___v0)this.GetOcx();
		}

		/// <summary>
		/// Advises the multicaster on the component's connection point for __cPrinter
		/// (AxHost.ConnectionPointCookie is not implemented everywhere).
		/// </summary>
		protected override void CreateSink()
		{
			// The multicaster is given this control so that its callbacks can reach the Raise
			// methods below.
			this.eventMulticaster = new AxcPrinterEventMulticaster(this);
			// The IID comes from the interop type's Guid attribute, so it is the one the
			// component's container recognises for __cPrinter.
			Guid eventInterfaceId = typeof(__cPrinter).GUID;
			((IConnectionPointContainer)this.ocx).FindConnectionPoint(ref eventInterfaceId, out this.connectionPoint);
			// From here on the component calls the multicaster for its events; the cookie is kept
			// for DetachSink.
			this.connectionPoint.Advise(this.eventMulticaster, out this.cookie);
		}

		protected override void DetachSink()
		{
			// Null before CreateSink ran or after an earlier DetachSink, so detaching twice or
			// with no sink does nothing.
			if (this.connectionPoint != null)
			{
				// Unadvise comes before the reference is dropped; without it the component would
				// keep calling the multicaster.
				this.connectionPoint.Unadvise(this.cookie);
				this.connectionPoint = null;
			}
		}

		internal void RaiseOnStatusPrinter(object sender, __cPrinter_StatusPrinterEvent e)
		{
			// Reading the event's delegate tells whether any handler is attached. With none, the
			// status is dropped.
			if (this.StatusPrinter != null)
			{
				// The tests expect sender to be this control.
				this.StatusPrinter(sender, e);
			}
		}

		internal void RaiseOnStatusJob(object sender, __cPrinter_StatusJobEvent e)
		{
			if (this.StatusJob != null)
			{
				this.StatusJob(sender, e);
			}
		}

		internal void RaiseOnError(object sender, __cPrinter_ErrorEvent e)
		{
			if (this.Error != null)
			{
				this.Error(sender, e);
			}
		}
	}
}
