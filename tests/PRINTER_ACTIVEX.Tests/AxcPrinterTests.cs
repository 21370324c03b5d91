/*
 * Runs the control on a shown form against a component that treats each subfolder of one folder as
 * a printer and writes each printed job as a folder of page PNGs and settings. Every test gets its
 * own temporary folder holding Alpha and Beta, pointed at through the environment variable, and
 * the control is shown before Init, because its members throw until the control exists. The tests
 * draw through the control, print, and then check the job folders and pixels whose positions
 * follow from 15 twips to a pixel. Dispose deinitializes the component and deletes the folder, so
 * no job carries over.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using AxPRINTER_ACTIVEX;
using PRINTER_ACTIVEX;
using Xunit;

namespace PRINTER_ACTIVEX.Tests
{
	/// <summary>
	/// The control on a shown form, with the stand-in component and two printers, Alpha and Beta,
	/// in a folder of the test's own. Positions are in twips, 15 to a pixel of a page.
	/// </summary>
	public sealed class AxcPrinterTests : IDisposable
	{
		/// <summary>
		/// xUnit makes a new instance for each test, so each test gets a fresh random folder and
		/// its jobs start again at job1.
		/// </summary>
		private readonly string printers = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

		private readonly Form form = new Form();

		private readonly AxcPrinter printer = new AxcPrinter();

		public AxcPrinterTests()
		{
			Directory.CreateDirectory(Path.Combine(this.printers, "Alpha"));
			Directory.CreateDirectory(Path.Combine(this.printers, "Beta"));
			// The component reads this variable on each call, so every print and listing goes to
			// this test's folder.
			Environment.SetEnvironmentVariable("PRINTER_ACTIVEX_PRINTERS", this.printers);
			((ISupportInitialize)this.printer).BeginInit();
			this.form.Controls.Add(this.printer);
			((ISupportInitialize)this.printer).EndInit();
			this.form.Show();
			this.printer.Init("Trial Mode.");
		}

		public void Dispose()
		{
			// DeInit runs while the form is still open, because Close disposes the shown form and
			// its controls.
			this.printer.DeInit();
			this.form.Close();
			// The recursive delete removes the job folders and anything else a test wrote there.
			Directory.Delete(this.printers, true);
		}

		internal static Bitmap Page(string file)
		{
			using (Bitmap page = new Bitmap(file))
			{
				// A Bitmap loaded from a file keeps that file locked. The copy lets the using
				// release it, so Dispose can delete the folder.
				return new Bitmap(page);
			}
		}

		private Bitmap Page(string printerName, int job, int page)
		{
			return Page(Path.Combine(this.printers, printerName, "job" + job, "page" + page + ".png"));
		}

		private string[] Files(string printerName, int job)
		{
			string[] files = Array.ConvertAll(Directory.GetFiles(Path.Combine(this.printers, printerName, "job" + job)), Path.GetFileName);
			// GetFiles gives no set order, so the names are sorted ordinally for the exact-array
			// asserts.
			Array.Sort(files, StringComparer.Ordinal);
			return files;
		}

		internal static bool IsBlue(Color color)
		{
			// Blue must beat both other channels by more than 60, so anti-aliased text blended
			// with white, e.g. (128,128,255), still counts, while grey (128,128,128) does not.
			return color.B > color.R + 60 && color.B > color.G + 60;
		}

		[Fact]
		public void TextLineCircleAndPicturePrintAsOneJobWhereTheyWerePut()
		{
			string picture = Path.Combine(this.printers, "dot.png");
			using (Bitmap dot = new Bitmap(20, 20))
			{
				using (Graphics graphics = Graphics.FromImage(dot))
				{
					graphics.Clear(Color.Magenta);
				}
				dot.Save(picture);
			}
			this.printer.SelectPrinter("Beta");
			// At 15 twips to a pixel, the text box starts at (100,100) and is 200 by 100 pixels,
			// which bounds the blue pixels checked below.
			this.printer.TextX = 1500;
			this.printer.TextY = 1500;
			this.printer.TextWidth = 3000;
			this.printer.TextHeight = 1500;
			this.printer.TextFont = new Font(FontFamily.GenericSansSerif, 24, FontStyle.Bold);
			this.printer.TextColor = Color.Blue;
			this.printer.TextAdd("Hello World Hello World Hello World Hello World");
			// The line runs at y = 6000 / 15 = 400 from x = 100 to 300 and is 150 / 15 = 10 pixels
			// thick. So (150,404) is red and (150,410) lies below it.
			this.printer.LineX1 = 1500;
			this.printer.LineY1 = 6000;
			this.printer.LineX2 = 4500;
			this.printer.LineY2 = 6000;
			this.printer.LineWidth = 150;
			this.printer.LineColor = Color.Red;
			this.printer.LineAdd();
			// The centre is (200,600) and the radius 50, so (200,600) is inside the solid fill and
			// (200,660) is outside.
			this.printer.CircleX = 3000;
			this.printer.CircleY = 9000;
			this.printer.CircleRadius = 750;
			this.printer.CircleColor = Color.Lime;
			this.printer.CircleFillStyle = eCircleFillStyle.Solid;
			this.printer.CircleAdd();
			// The second circle is centred at x = 400 and only outlined, so its centre (400,600)
			// stays white and (450,600), on its rim, is lime.
			this.printer.CircleX = 6000;
			this.printer.CircleFillStyle = eCircleFillStyle.Transparent;
			this.printer.CircleAdd();
			// The 20-pixel picture starts at (100,800), so (101,801) is inside it and (121,801) is
			// just past its right edge.
			this.printer.PictureX = 1500;
			this.printer.PictureY = 12000;
			this.printer.PictureFileAdd(ref picture);

			// Beta was selected, so the single job lands there and Alpha gets none.
			Assert.Equal(0, this.printer.PrintData());

			Assert.Equal(new[] { "page1.png", "settings.txt" }, this.Files("Beta", 1));
			Assert.False(Directory.Exists(Path.Combine(this.printers, "Alpha", "job1")));
			Bitmap page = this.Page("Beta", 1, 1);
			int inside = 0;
			for (int x = 0; x < page.Width; x++)
			{
				for (int y = 0; y < page.Height; y++)
				{
					if (IsBlue(page.GetPixel(x, y)))
					{
						Assert.InRange(x, 100, 300);
						Assert.InRange(y, 100, 200);
						inside++;
					}
				}
			}
			// More than 200 blue pixels shows that the text was really drawn, not only kept inside
			// its box.
			Assert.True(inside > 200);
			Assert.Equal(Color.Red.ToArgb(), page.GetPixel(150, 404).ToArgb());
			Assert.Equal(Color.White.ToArgb(), page.GetPixel(150, 410).ToArgb());
			Assert.Equal(Color.Lime.ToArgb(), page.GetPixel(200, 600).ToArgb());
			Assert.Equal(Color.White.ToArgb(), page.GetPixel(200, 660).ToArgb());
			Assert.Equal(Color.Lime.ToArgb(), page.GetPixel(450, 600).ToArgb());
			Assert.Equal(Color.White.ToArgb(), page.GetPixel(400, 600).ToArgb());
			Assert.Equal(Color.Magenta.ToArgb(), page.GetPixel(101, 801).ToArgb());
			Assert.Equal(Color.White.ToArgb(), page.GetPixel(121, 801).ToArgb());
		}

		[Fact]
		public void PrintNextPageGivesASecondPage()
		{
			// PrintNextPage ends the first page, so the second text begins page two of the same
			// job.
			this.printer.TextAdd("one");
			this.printer.PrintNextPage();
			this.printer.TextAdd("two");
			this.printer.PrintData();

			Assert.Equal(new[] { "page1.png", "page2.png", "settings.txt" }, this.Files("Alpha", 1));
		}

		[Fact]
		public void LandscapeTurnsThePage()
		{
			// Nothing is drawn, yet each PrintData writes one blank page. With no printer selected
			// and no default set, both jobs go to Alpha, the first printer by name.
			this.printer.PrintData();
			this.printer.PrintOrientation = ePrintOrientation.Landscape;
			this.printer.PrintData();

			Size portrait = this.Page("Alpha", 1, 1).Size;
			Size landscape = this.Page("Alpha", 2, 1).Size;
			Assert.True(portrait.Height > portrait.Width);
			// Landscape swaps width and height exactly.
			Assert.Equal(new Size(portrait.Height, portrait.Width), landscape);
		}

		[Fact]
		public void PrintersAreListedSelectedAndOneMadeTheDefault()
		{
			// Printers are folder names in ordinal order, and both GetPrinterXVal and the
			// collection count from 1.
			Assert.Equal(2, this.printer.GetPrintersX());
			Assert.Equal("Alpha", this.printer.GetPrinterXVal(1));
			Assert.Equal("Beta", this.printer.GetPrinterXVal(2));
			VBA.Collection collection = this.printer.GetPrinters();
			Assert.Equal(2, collection.Count());
			Assert.Equal("Beta", collection.Item(2));

			Assert.Equal(0, this.printer.SetDefaultPrinter("Beta"));
			Assert.Equal("Beta", this.printer.GetDefaultPrinter());
			// With nothing selected this job goes to the new default, Beta. After SelectPrinter
			// the next job goes to Alpha, since a selection wins over the default.
			this.printer.PrintData();
			this.printer.SelectPrinter("Alpha");
			this.printer.PrintData();

			Assert.True(Directory.Exists(Path.Combine(this.printers, "Beta", "job1")));
			Assert.True(Directory.Exists(Path.Combine(this.printers, "Alpha", "job1")));
		}

		[Fact]
		public void StatusEventsReachTheHandlersWithTheControlAsSender()
		{
			List<string> statuses = new List<string>();
			this.printer.StatusPrinter += (sender, e) => statuses.Add((sender == this.printer) + " " + e.sStatus);
			this.printer.StatusJob += (sender, e) => statuses.Add((sender == this.printer) + " " + e.sStatus);

			// StatusOpen reports Alpha at once. PrintData then reports spooling, then printed, and
			// then Alpha again with the new job counted.
			this.printer.StatusOpen("Alpha");
			this.printer.PrintData();

			Assert.Equal(new[]
			{
				"True Alpha: ready, 0 job(s)", "True job1 on Alpha: spooling 1 page(s)", "True job1 on Alpha: printed", "True Alpha: ready, 1 job(s)",
			}, statuses);
		}

		[Fact]
		public void AnUnknownPrinterRaisesErrorWithItsTextAndNumber()
		{
			__cPrinter_ErrorEvent error = null;
			this.printer.Error += (sender, e) => error = e;

			// Gamma has no folder, so SelectPrinter raises Error and returns the same number it
			// passes as lErrNumber.
			int status = this.printer.SelectPrinter("Gamma");

			Assert.NotEqual(0, status);
			Assert.Equal(status, error.lErrNumber);
			Assert.Contains("'Gamma'", error.sErrStr);
		}

		[Fact]
		public void AControlNotYetCreatedHasNoComponent()
		{
			// A control never put on a form has no component, so Ocx throws before the call
			// reaches one.
			Assert.Throws<AxHost.InvalidActiveXStateException>(() => new AxcPrinter().GetPrintersX());
		}
	}
}
