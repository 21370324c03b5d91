// Stand-in for the printer ActiveX component itself, which is not on these machines. Its printers
// are plain folders: each subfolder of the folder named by the environment variable
// PRINTER_ACTIVEX_PRINTERS (by default "printers" in the working directory) is a printer, and the
// file default.txt there names the default one. A printed job is a new folder in its printer's
// folder, with its pages as PNG images drawn by System.Drawing and the job's settings beside them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using PRINTER_ACTIVEX;

namespace PrinterComponent
{
	[ProgId("PRINTER_ACTIVEX.cPrinter")]
	public class cPrinter : cPrinter___v0, IConnectionPointContainer
	{
		/// <summary>Twips in a pixel of a page, which is drawn at 96 dots an inch.</summary>
		private const float Twips = 15f;

		/// <summary>Width and height of each ePaperSize from 1 to 41, in tenths of a millimetre.</summary>
		private static readonly int[] PaperSizes =
		{
			2159, 2794, 2159, 2794, 2794, 4318, 4318, 2794, 2159, 3556, 1397, 2159, 1842, 2667, 2970, 4200,
			2100, 2970, 2100, 2970, 1480, 2100, 2500, 3540, 1820, 2570, 2159, 3302, 2150, 2750, 2540, 3556,
			2794, 4318, 2159, 2794, 984, 2254, 1048, 2413, 1143, 2635, 1207, 2794, 1270, 2921, 4318, 5588,
			5588, 8636, 8636, 11176, 1100, 2200, 1620, 2290, 3240, 4580, 2290, 3240, 1140, 1620, 1140, 2290,
			2500, 3530, 1760, 2500, 1760, 1250, 1100, 2300, 984, 1905, 921, 1651, 3778, 2794, 2159, 3048,
			2159, 3302,
		};

		/// <summary>The hatches of eCircleFillStyle from HorizontalLine (2) to DiagonalCross (7).</summary>
		private static readonly HatchStyle[] Hatches =
		{
			HatchStyle.Horizontal, HatchStyle.Vertical, HatchStyle.BackwardDiagonal, HatchStyle.ForwardDiagonal,
			HatchStyle.Cross, HatchStyle.DiagonalCross,
		};

		private readonly ConnectionPoint connectionPoint = new ConnectionPoint();

		private readonly List<Bitmap> pages = new List<Bitmap>();

		private Graphics page;

		private string selectedPrinter;

		private string statusPrinter;

		public cPrinter()
		{
			this.CircleAspect = 1;
			this.PrintOrientation = ePrintOrientation.Portrait;
			this.PrintQuality = ePrintQuality.Medium;
			this.PrintPaperBin = ePrintPaperBin.Auto;
			this.PrintPaperSize = ePaperSize.SizeLetter;
			this.TextFont = new StdFont();
			this.PrintCopies = 1;
		}

		public int FormX { get; set; }

		public int FormY { get; set; }

		public int PictureX { get; set; }

		public int PictureY { get; set; }

		public uint CircleColor { get; set; }

		public double CircleAspect { get; set; }

		public int CircleEnd { get; set; }

		public int CircleStart { get; set; }

		public int CircleRadius { get; set; }

		public int CircleX { get; set; }

		public int CircleY { get; set; }

		public eCircleFillStyle CircleFillStyle { get; set; }

		public int TextX { get; set; }

		public int TextY { get; set; }

		public int TextWidth { get; set; }

		public int TextHeight { get; set; }

		public ePrintOrientation PrintOrientation { get; set; }

		public ePrintQuality PrintQuality { get; set; }

		public ePrintPaperBin PrintPaperBin { get; set; }

		public ePaperSize PrintPaperSize { get; set; }

		public int LineX1 { get; set; }

		public int LineX2 { get; set; }

		public int LineY1 { get; set; }

		public int LineY2 { get; set; }

		public uint LineColor { get; set; }

		public int LineWidth { get; set; }

		public stdole.StdFont TextFont { get; set; }

		public uint TextColor { get; set; }

		public int PrintCopies { get; set; }

		public int PrinterHDC
		{
			get
			{
				Graphics graphics = this.Page();
				IntPtr hdc = graphics.GetHdc();
				graphics.ReleaseHdc(hdc);
				return hdc.ToInt32();
			}
		}

		public int Init(string sKey)
		{
			this.NewDocument();
			return 0;
		}

		public int DeInit()
		{
			this.NewDocument();
			return this.StatusClose();
		}

		public int TextAdd(string sText)
		{
			stdole.StdFont textFont = this.TextFont;
			FontStyle style = (textFont.Bold ? FontStyle.Bold : FontStyle.Regular) | (textFont.Italic ? FontStyle.Italic : FontStyle.Regular)
				| (textFont.Underline ? FontStyle.Underline : FontStyle.Regular) | (textFont.Strikethrough ? FontStyle.Strikeout : FontStyle.Regular);
			using (Font font = new Font(textFont.Name, (float)textFont.Size, style))
			using (Brush brush = new SolidBrush(ColorTranslator.FromOle((int)this.TextColor)))
			{
				RectangleF box = new RectangleF(this.TextX / Twips, this.TextY / Twips, this.TextWidth / Twips, this.TextHeight / Twips);
				this.Page().DrawString(sText, font, brush, box);
			}
			return 0;
		}

		public int LineAdd()
		{
			using (Pen pen = new Pen(ColorTranslator.FromOle((int)this.LineColor), this.LineWidth / Twips))
			{
				this.Page().DrawLine(pen, this.LineX1 / Twips, this.LineY1 / Twips, this.LineX2 / Twips, this.LineY2 / Twips);
			}
			return 0;
		}

		/// <summary>
		/// An aspect below 1 flattens the circle, above 1 narrows it. Start and end, in degrees
		/// counter-clockwise, make an arc where they differ; fill style 0 is solid, 2 to 7 hatches.
		/// </summary>
		public int CircleAdd()
		{
			float radiusX = this.CircleRadius / Twips;
			float radiusY = radiusX;
			if (this.CircleAspect < 1)
			{
				radiusY = radiusX * (float)this.CircleAspect;
			}
			else
			{
				radiusX = radiusY / (float)this.CircleAspect;
			}
			RectangleF box = new RectangleF(this.CircleX / Twips - radiusX, this.CircleY / Twips - radiusY, 2 * radiusX, 2 * radiusY);
			Color color = ColorTranslator.FromOle((int)this.CircleColor);
			using (Pen pen = new Pen(color))
			{
				if (this.CircleStart != this.CircleEnd)
				{
					this.Page().DrawArc(pen, box, -this.CircleStart, this.CircleStart - this.CircleEnd);
					return 0;
				}
				int style = (int)this.CircleFillStyle;
				if (style == 0 || (style >= 2 && style - 2 < Hatches.Length))
				{
					using (Brush brush = style == 0 ? (Brush)new SolidBrush(color) : new HatchBrush(Hatches[style - 2], color, Color.Transparent))
					{
						this.Page().FillEllipse(brush, box);
					}
				}
				this.Page().DrawEllipse(pen, box);
			}
			return 0;
		}

		public int PictureFileAdd(ref string sPictureFile)
		{
			if (!File.Exists(sPictureFile))
			{
				return this.Fail("The picture file " + sPictureFile + " was not found", 2);
			}
			using (Image image = Image.FromFile(sPictureFile))
			{
				this.DrawImage(image, this.PictureX, this.PictureY);
			}
			return 0;
		}

		public int PictureBoxAdd(ref object cPictureBox)
		{
			this.DrawImage(((PictureBox)cPictureBox).Image, this.PictureX, this.PictureY);
			return 0;
		}

		public int FormAdd(ref object cForm)
		{
			Control form = (Control)cForm;
			using (Bitmap image = new Bitmap(form.ClientSize.Width, form.ClientSize.Height))
			{
				DrawControl(form, image, Point.Empty);
				this.DrawImage(image, this.FormX, this.FormY);
			}
			return 0;
		}

		/// <summary>
		/// Draws the control and then its visible children over it, the last (bottom) first, as
		/// Mono's DrawToBitmap draws no children.
		/// </summary>
		private static void DrawControl(Control control, Bitmap image, Point at)
		{
			control.DrawToBitmap(image, new Rectangle(at, control.Size));
			for (int i = control.Controls.Count - 1; i >= 0; i--)
			{
				Control child = control.Controls[i];
				if (child.Visible)
				{
					DrawControl(child, image, new Point(at.X + child.Left, at.Y + child.Top));
				}
			}
		}

		public int PrintNextPage()
		{
			this.Page().Dispose();
			this.page = null;
			return 0;
		}

		/// <summary>
		/// Sends the document to the selected printer (or the default one) as a new job folder,
		/// then starts an empty document.
		/// </summary>
		public int PrintData()
		{
			string printer = this.selectedPrinter ?? this.GetDefaultPrinter();
			if (!IsPrinter(printer))
			{
				return this.UnknownPrinter(printer);
			}
			this.Page();
			string job = NewJob(printer);
			this.RaiseStatusJob(Path.GetFileName(job) + " on " + printer + ": spooling " + this.pages.Count + " page(s)");
			for (int i = 0; i < this.pages.Count; i++)
			{
				this.pages[i].Save(Path.Combine(job, "page" + (i + 1) + ".png"), ImageFormat.Png);
			}
			File.WriteAllLines(Path.Combine(job, "settings.txt"), new string[]
			{
				"Copies=" + this.PrintCopies, "PaperBin=" + this.PrintPaperBin, "Quality=" + this.PrintQuality,
			});
			this.RaiseStatusJob(Path.GetFileName(job) + " on " + printer + ": printed");
			this.NewDocument();
			this.RaiseStatusPrinter(printer);
			return 0;
		}

		/// <summary>Sends the file itself to the selected printer (or the default one) as a job.</summary>
		public int PrintFile(string sFile, int hwnd)
		{
			string printer = this.selectedPrinter ?? this.GetDefaultPrinter();
			if (!File.Exists(sFile))
			{
				return this.Fail("The file " + sFile + " was not found", 2);
			}
			if (!IsPrinter(printer))
			{
				return this.UnknownPrinter(printer);
			}
			string job = NewJob(printer);
			this.RaiseStatusJob(Path.GetFileName(job) + " on " + printer + ": spooling " + Path.GetFileName(sFile));
			File.Copy(sFile, Path.Combine(job, Path.GetFileName(sFile)));
			this.RaiseStatusJob(Path.GetFileName(job) + " on " + printer + ": printed");
			this.RaiseStatusPrinter(printer);
			return 0;
		}

		public VBA.Collection GetPrinters()
		{
			VBA.Collection printers = new VBA.Collection();
			foreach (string printer in Printers())
			{
				printers.Add(printer);
			}
			return printers;
		}

		public int GetPrintersX()
		{
			return Printers().Length;
		}

		public string GetPrinterXVal(int lIndex)
		{
			string[] printers = Printers();
			return lIndex >= 1 && lIndex <= printers.Length ? printers[lIndex - 1] : "";
		}

		public int SelectPrinter(string sPrinterName)
		{
			if (!IsPrinter(sPrinterName))
			{
				return this.UnknownPrinter(sPrinterName);
			}
			this.selectedPrinter = sPrinterName;
			return 0;
		}

		/// <summary>The printer that default.txt names, else the first printer, else "".</summary>
		public string GetDefaultPrinter()
		{
			string file = Path.Combine(Root, "default.txt");
			return File.Exists(file) ? File.ReadAllText(file).Trim() : Printers().FirstOrDefault() ?? "";
		}

		public int SetDefaultPrinter(string sPrinterName)
		{
			if (!IsPrinter(sPrinterName))
			{
				return this.UnknownPrinter(sPrinterName);
			}
			File.WriteAllText(Path.Combine(Root, "default.txt"), sPrinterName);
			return 0;
		}

		/// <summary>
		/// Raises StatusPrinter with the printer's state now, and again after each job on it until
		/// StatusClose.
		/// </summary>
		public int StatusOpen(string sPrinterName)
		{
			if (!IsPrinter(sPrinterName))
			{
				return this.UnknownPrinter(sPrinterName);
			}
			this.statusPrinter = sPrinterName;
			this.RaiseStatusPrinter(sPrinterName);
			return 0;
		}

		public int StatusClose()
		{
			this.statusPrinter = null;
			return 0;
		}

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
		{
			throw new NotImplementedException();
		}

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
		{
			// In this stub an IID other than __cPrinter's gives null with no error. A COM
			// connection point container returns CONNECT_E_NOCONNECTION there, which .NET interop
			// turns into a COMException.
			ppCP = riid == typeof(__cPrinter).GUID ? this.connectionPoint : null;
		}

		private static string Root
		{
			get { return Environment.GetEnvironmentVariable("PRINTER_ACTIVEX_PRINTERS") ?? "printers"; }
		}

		private static string[] Printers()
		{
			if (!Directory.Exists(Root))
			{
				return new string[0];
			}
			return Directory.GetDirectories(Root).Select(Path.GetFileName).OrderBy(name => name, StringComparer.Ordinal).ToArray();
		}

		private static bool IsPrinter(string name)
		{
			return Printers().Contains(name);
		}

		private static string NewJob(string printer)
		{
			int number = 1;
			while (Directory.Exists(Path.Combine(Root, printer, "job" + number)))
			{
				number++;
			}
			return Directory.CreateDirectory(Path.Combine(Root, printer, "job" + number)).FullName;
		}

		/// <summary>The current page, begun at the size that PrintPaperSize and PrintOrientation give.</summary>
		private Graphics Page()
		{
			if (this.page == null)
			{
				int index = (int)this.PrintPaperSize - 1;
				if (index < 0 || 2 * index >= PaperSizes.Length)
				{
					index = 0;
				}
				int width = PaperSizes[2 * index] * 96 / 254;
				int height = PaperSizes[2 * index + 1] * 96 / 254;
				bool landscape = this.PrintOrientation == ePrintOrientation.Landscape;
				Bitmap bitmap = new Bitmap(landscape ? height : width, landscape ? width : height);
				bitmap.SetResolution(96, 96);
				this.pages.Add(bitmap);
				this.page = Graphics.FromImage(bitmap);
				this.page.Clear(Color.White);
			}
			return this.page;
		}

		private void DrawImage(Image image, int x, int y)
		{
			this.Page().DrawImage(image, x / Twips, y / Twips, image.Width, image.Height);
		}

		private void NewDocument()
		{
			if (this.page != null)
			{
				this.page.Dispose();
				this.page = null;
			}
			foreach (Bitmap bitmap in this.pages)
			{
				bitmap.Dispose();
			}
			this.pages.Clear();
		}

		private void RaiseStatusPrinter(string printer)
		{
			if (printer == this.statusPrinter)
			{
				int jobs = Directory.GetDirectories(Path.Combine(Root, printer)).Length;
				foreach (__cPrinter sink in this.connectionPoint.Sinks())
				{
					sink.StatusPrinter(printer + ": ready, " + jobs + " job(s)");
				}
			}
		}

		private void RaiseStatusJob(string status)
		{
			foreach (__cPrinter sink in this.connectionPoint.Sinks())
			{
				sink.StatusJob(status);
			}
		}

		private int UnknownPrinter(string name)
		{
			return this.Fail("There is no printer named '" + name + "'", 1801);
		}

		private int Fail(string message, int number)
		{
			foreach (__cPrinter sink in this.connectionPoint.Sinks())
			{
				sink.Error(message, number);
			}
			return number;
		}

		/// <summary>The one connection point, for __cPrinter: each advised sink has a cookie of its own.</summary>
		private sealed class ConnectionPoint : IConnectionPoint
		{
			private readonly SortedDictionary<int, __cPrinter> sinks = new SortedDictionary<int, __cPrinter>();

			private int lastCookie;

			public List<__cPrinter> Sinks()
			{
				return new List<__cPrinter>(this.sinks.Values);
			}

			public void Advise(object pUnkSink, out int pdwCookie)
			{
				pdwCookie = ++this.lastCookie;
				// In this stub a sink that is not a __cPrinter makes the cast throw
				// InvalidCastException. COM Advise instead returns CONNECT_E_CANNOTCONNECT for a
				// sink lacking the interface.
				this.sinks.Add(pdwCookie, (__cPrinter)pUnkSink);
			}

			public void Unadvise(int dwCookie)
			{
				// In this stub an unknown cookie is ignored, because Remove just returns false.
				// COM Unadvise returns CONNECT_E_NOCONNECTION for it.
				this.sinks.Remove(dwCookie);
			}

			public void GetConnectionInterface(out Guid pIID)
			{
				pIID = typeof(__cPrinter).GUID;
			}

			public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
			{
				throw new NotImplementedException();
			}

			public void EnumConnections(out IEnumConnections ppEnum)
			{
				throw new NotImplementedException();
			}
		}
	}
}
