// Stand-in for the StdFont object that the printer component hands out as its TextFont (the
// package's StdFontClass is COM and can't be made here): the font's values, and nothing more.

namespace PrinterComponent
{
	public class StdFont : stdole.StdFont
	{
		public StdFont()
		{
			this.Name = "Arial";
			this.Size = 10;
		}

#pragma warning disable CS0067 // no caller listens to it
		public event stdole.FontEvents_FontChangedEventHandler FontChanged;
#pragma warning restore CS0067

		public string Name { get; set; }

		public decimal Size { get; set; }

		public bool Bold { get; set; }

		public bool Italic { get; set; }

		public bool Underline { get; set; }

		public bool Strikethrough { get; set; }

		public short Weight
		{
			get { return (short)(this.Bold ? 700 : 400); }
			set { this.Bold = value >= 600; }
		}

		public short Charset { get; set; }
	}
}
