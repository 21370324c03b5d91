''' <summary>
''' The sample's window, shown, with the stand-in component and two printers, Alpha and Beta (the
''' default), in a working directory of the test's own. A page has 15 twips to a pixel.
''' </summary>
Public NotInheritable Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' A random name under the temp folder, so the printers and jobs that one test writes are apart
    ''' from those of any other run.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As frmMain

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "printers", "Alpha"))
        Directory.CreateDirectory(Path.Combine(folder, "printers", "Beta"))
        ' The default file names Beta, which is why the window starts with Beta selected and why
        ' most tests read their pages from Beta's folder.
        File.WriteAllText(Path.Combine(folder, "printers", "default.txt"), "Beta")
        ' Relative paths now resolve under the test's folder.
        Environment.CurrentDirectory = folder
        ' The variable is cleared so that no value set outside the test is in effect when the
        ' window starts.
        Environment.SetEnvironmentVariable("PRINTER_ACTIVEX_PRINTERS", Nothing)
        form = Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The working directory is moved out of the folder before the folder is deleted, so the
        ' folder is not the process's current directory when it goes.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Start() As frmMain
        Dim started As New frmMain()
        started.Show()
        Return started
    End Function

    Private Function Page(ByVal printer As String, ByVal job As Integer) As Bitmap
        Using file As New Bitmap(Path.Combine(folder, "printers", printer, "job" & job, "page1.png"))
            ' The page is copied into a new Bitmap because a Bitmap loaded from a file keeps that
            ' file open; the copy lets the Using close it, and Dispose can then delete the folder.
            Return New Bitmap(file)
        End Using
    End Function

    ''' <summary>How many pixels in the box are of the colour, and how many outside it.</summary>
    Private Shared Function Count(ByVal page As Bitmap, ByVal box As Rectangle, ByVal isOfColour As Func(Of Color, Boolean)) As Integer()
        ' counts(0) holds the matches inside the box and counts(1) those outside it.
        ' Rectangle.Empty contains no point, so with it every match lands in counts(1).
        Dim counts(1) As Integer
        For x As Integer = 0 To page.Width - 1
            For y As Integer = 0 To page.Height - 1
                If isOfColour(page.GetPixel(x, y)) Then counts(If(box.Contains(x, y), 0, 1)) += 1
            Next
        Next
        Return counts
    End Function

    ''' <summary>The page is of the colour from x, y (in twips) on, and white just before.</summary>
    Private Shared Sub AssertDrawnFrom(ByVal page As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal colour As Color)
        ' Twips become pixels by x \ 15. For 500, 7000 this gives pixel 33, 466, so the colour is
        ' read at 36, 469 and white at 31, 464.
        Assert.Equal(colour.ToArgb(), page.GetPixel(x \ 15 + 3, y \ 15 + 3).ToArgb())
        Assert.Equal(Color.White.ToArgb(), page.GetPixel(x \ 15 - 2, y \ 15 - 2).ToArgb())
    End Sub

    ''' <summary>Clicks the button and closes the message box that it shows, which it gives.</summary>
    Private Function CloseMessageOf(ByVal button As System.Windows.Forms.Button) As System.Windows.Forms.Form
        Dim message As System.Windows.Forms.Form = Nothing
        Using timer As New System.Windows.Forms.Timer() With {.Interval = 100}
            ' The tick runs on the UI thread while the modal box's message loop is running, so it
            ' can find and close the box. The first open form other than the main one is taken as
            ' the message.
            AddHandler timer.Tick, Sub()
                                       message = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().FirstOrDefault(Function(open) open IsNot form)
                                       If message IsNot Nothing Then message.Close()
                                   End Sub
            timer.Start()
            ' PerformClick returns only after the box is closed. If no box appears, the timer is
            ' disposed before it ticks and Nothing is returned.
            button.PerformClick()
        End Using
        Return message
    End Function

    <Fact>
    Public Sub StartListsThePrintersAndSelectsTheDefaultWithItsStatus()
        Assert.Equal(New Object() {"Alpha", "Beta"}, form.cboPrinters.Items.Cast(Of Object)().ToArray())
        Assert.Equal("Beta", form.cboPrinters.Text)
        Assert.Equal(PRINTER_ACTIVEX.ePrintOrientation.Portrait, form.cPrinter1.PrintOrientation)
        Assert.Equal("Beta: ready, 0 job(s)", form.txtPrinterStatus.Text)
    End Sub

    <Fact>
    Public Sub ChoosingAnotherPrinterShowsItsStatus()
        form.cboPrinters.SelectedIndex = 0

        Assert.Equal("Alpha: ready, 0 job(s)", form.txtPrinterStatus.Text)
    End Sub

    <Fact>
    Public Sub OrientationTurnsTheNextJobsPages()
        form.cboOrientation.SelectedIndex = 1
        form.cmbPrintText.PerformClick()
        form.cboOrientation.SelectedIndex = 0
        form.cmbPrintText.PerformClick()

        Dim landscape As Size = Page("Beta", 1).Size
        Assert.True(landscape.Width > landscape.Height)
        Assert.Equal(New Size(landscape.Height, landscape.Width), Page("Beta", 2).Size)
    End Sub

    <Fact>
    Public Sub SendTextPrintsTheTextInItsBoxInBlue()
        form.cmbPrintText.PerformClick()

        ' X 20, Y 20, Width 2400, Height 800 twips
        Dim blue As Integer() = Count(Page("Beta", 1), New Rectangle(1, 1, 161, 54), Function(c) c.B > c.R + 60 AndAlso c.B > c.G + 60)
        Assert.True(blue(0) > 100)
        Assert.Equal(0, blue(1))
        Assert.Equal(18, form.cPrinter1.TextFont.SizeInPoints)
        Assert.False(form.cPrinter1.TextFont.Bold)
        Assert.Equal("job1 on Beta: printed", form.txtJobStatus.Text)

        ' With X empty the click shows a message and creates no job, so no job2 folder appears.
        form.txtX.Text = ""
        Assert.NotNull(CloseMessageOf(form.cmbPrintText))
        Assert.False(Directory.Exists(Path.Combine(folder, "printers", "Beta", "job2")))
    End Sub

    <Fact>
    Public Sub PrintThisFormPrintsItsPictureAt500And7000()
        form.cmdPrintForm.PerformClick()

        AssertDrawnFrom(Page("Beta", 1), 500, 7000, form.BackColor)
    End Sub

    <Fact>
    Public Sub ScriptPrintsItsDrawingsAndTheTesterPicture()
        form.cmdScript.PerformClick()

        Dim printed As Bitmap = Page("Beta", 1)
        ' the "Hello World!" lines from 50, 50 and 450, 450 twips, then the red line at 2000 twips
        Assert.True(Count(printed, New Rectangle(3, 3, 150, 50), Function(c) c.R < 100 AndAlso c.G < 100)(0) > 100)
        ' At 2000 twips / 15, the red line lies on pixel row 133.
        Assert.Equal(Color.Red.ToArgb(), printed.GetPixel(400, 133).ToArgb())
        ' the circle, hatched: red and white inside it
        Dim red As Integer() = Count(printed, New Rectangle(180, 700, 40, 40), Function(c) c.R > 200 AndAlso c.G < 100)
        ' The upper bound is below the 1600 pixels of the whole box, so a solid fill would fail
        ' where a hatch passes.
        Assert.InRange(red(0), 100, 1500)
        ' the picture at 500, 4000 twips
        Using tester As New Bitmap(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tester.bmp"))
            ' The point 500, 4000 twips maps to pixel 36, 269, three pixels inside the picture's
            ' corner.
            Assert.Equal(tester.GetPixel(0, 0).ToArgb(), printed.GetPixel(500 \ 15 + 3, 4000 \ 15 + 3).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub SendPictureBoxSavesItsImageAndPrintsItAt500And4000()
        form.cmdSendPicBox.PerformClick()

        Assert.True(File.Exists(Path.Combine(Path.GetTempPath(), "pic2print.bmp")))
        Assert.False(File.Exists(Path.Combine(folder, "C:\pic2print.bmp")))
        AssertDrawnFrom(Page("Beta", 1), 500, 4000, Color.Silver)
    End Sub

    <Fact>
    Public Sub SetAsDefaultPrinterIsSelectedAtTheNextStart()
        form.cboPrinters.SelectedIndex = 0
        form.cmdSetDefaultPrinter.PerformClick()
        ' The new window reads the default that the button saved.
        form.Close()
        form = Start()

        Assert.Equal("Alpha", form.cboPrinters.Text)
    End Sub

    <Fact>
    Public Sub SendFileSendsTheFileToTheChosenPrinter()
        File.WriteAllText(Path.Combine(folder, "C:\text_or_any_doc_file.txt"), "to the printer")
        form.cboPrinters.SelectedIndex = 0

        form.cmdPrintFile.PerformClick()

        Assert.Equal("to the printer", File.ReadAllText(Path.Combine(folder, "printers", "Alpha", "job1", "C:\text_or_any_doc_file.txt")))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowDropsTheDocumentNotYetPrinted()
        form.cPrinter1.TextAdd("never printed")

        form.Close()
        ' PrintData still makes job1 after the close, and the page must be all white.
        form.cPrinter1.PrintData()

        Assert.Equal(0, Count(Page("Beta", 1), Rectangle.Empty, Function(c) c.ToArgb() <> Color.White.ToArgb())(1))
    End Sub
End Class
