' A Windows Forms window drives the ActiveX printer control cPrinter1. On load it initializes the
' control, fills the printer list and opens status monitoring for the default printer. Each print
' button selects the printer named in cboPrinters and sets position, font, line, circle or picture
' properties. It then queues items with the Add calls and sends them with PrintData, or sends a
' whole file with PrintFile. Two status events from the control write into text boxes, and closing
' the form calls DeInit.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any text other than these two exact strings leaves the orientation as it was.
    ''' </summary>
    Private Sub cboOrientation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOrientation.SelectedIndexChanged
        If cboOrientation.Text = "Landscape" Then cPrinter1.PrintOrientation = PRINTER_ACTIVEX.ePrintOrientation.Landscape
        If cboOrientation.Text = "Portrait" Then cPrinter1.PrintOrientation = PRINTER_ACTIVEX.ePrintOrientation.Portrait
    End Sub

    Private Sub cboPrinters_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPrinters.SelectedIndexChanged
        ' Opens status monitoring for the newly chosen printer name; its StatusJob and
        ' StatusPrinter events feed the two status boxes.
        cPrinter1.StatusOpen(cboPrinters.Text)
    End Sub

    Private Sub cmbPrintText_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPrintText.Click
        cPrinter1.SelectPrinter(cboPrinters.Text)

        ' VB's And does not short-circuit, so all four checks run; one non-numeric field stops the
        ' click before anything is queued.
        If Not (IsNumeric(txtX.Text) And IsNumeric(txtY.Text) And IsNumeric(txtWidth.Text) And IsNumeric(txtHeight.Text)) Then
            MsgBox("X, Y, Width and Height must be numbers")
            Exit Sub
        End If
        ' CInt rounds fractions to the nearest even number, so "20.5" becomes 20.
        cPrinter1.TextX = CInt(txtX.Text)
        ' CInt throws OverflowException for values outside the Integer range, such as
        ' "3000000000", even though IsNumeric accepts them.
        cPrinter1.TextY = CInt(txtY.Text)
        cPrinter1.TextWidth = CInt(txtWidth.Text)
        cPrinter1.TextHeight = CInt(txtHeight.Text)
        ' Bold is cleared and the size forced back to 18 because cmdScript leaves the same
        ' TextFont set to plain 14.
        cPrinter1.TextFont = VB6.Support.FontChangeBold(cPrinter1.TextFont, False)
        cPrinter1.TextFont = VB6.Support.FontChangeSize(cPrinter1.TextFont, 18)
        cPrinter1.TextColor = System.Drawing.Color.Blue
        cPrinter1.TextAdd(txtString.Text)
        cPrinter1.PrintData()
    End Sub

    Private Sub cmdPrintFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintFile.Click
        If Dir$(txtFile.Text) <> "" Then
            cPrinter1.SelectPrinter(cboPrinters.Text)
            ' The form's window handle is passed as a 32-bit integer.
            cPrinter1.PrintFile((txtFile.Text), Me.Handle.ToInt32())
        Else
            MsgBox("The file doesn't exits")
        End If
    End Sub

    Private Sub cmdPrintForm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintForm.Click
        cPrinter1.SelectPrinter(cboPrinters.Text)
        cPrinter1.FormX = 500
        cPrinter1.FormY = 7000
        Call cPrinter1.FormAdd(Me)
        cPrinter1.PrintData()
    End Sub

    Private Sub cmdScript_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdScript.Click
        cPrinter1.SelectPrinter(cboPrinters.Text)
        ' Properties are set before each Add call: the first text goes at (50,50) in bold 18, the
        ' second at (450,450) in plain 14.
        cPrinter1.TextX = 50
        cPrinter1.TextY = 50
        cPrinter1.TextFont = VB6.Support.FontChangeBold(cPrinter1.TextFont, True)
        cPrinter1.TextFont = VB6.Support.FontChangeSize(cPrinter1.TextFont, 18)
        cPrinter1.TextAdd("Hello World!")
        cPrinter1.TextX = 450
        cPrinter1.TextY = 450
        cPrinter1.TextFont = VB6.Support.FontChangeBold(cPrinter1.TextFont, False)
        cPrinter1.TextFont = VB6.Support.FontChangeSize(cPrinter1.TextFont, 14)
        cPrinter1.TextAdd("Hello World!")
        cPrinter1.LineColor = System.Drawing.Color.Red
        ' Y1 and Y2 are both 2000, so the line is horizontal from x 1000 to 10000.
        cPrinter1.LineX1 = 1000
        cPrinter1.LineY1 = 2000
        cPrinter1.LineX2 = 10000
        cPrinter1.LineY2 = 2000
        cPrinter1.LineWidth = 2000
        cPrinter1.LineAdd()
        cPrinter1.CircleColor = System.Drawing.Color.Red
        cPrinter1.CircleFillStyle = PRINTER_ACTIVEX.eCircleFillStyle.DownwardDiagonal
        cPrinter1.CircleX = 3000
        cPrinter1.CircleY = 8000
        cPrinter1.CircleRadius = 5000
        cPrinter1.CircleAspect = 1
        cPrinter1.CircleAdd()
        cPrinter1.PictureX = 500
        cPrinter1.PictureY = 4000
        ' tester.bmp is resolved from the application's base directory, so the working directory
        ' does not matter.
        cPrinter1.PictureFileAdd(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tester.bmp"))
        cPrinter1.PrintData()
    End Sub

    Private Sub cmdSendPicBox_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSendPicBox.Click
        cPrinter1.SelectPrinter(cboPrinters.Text)
        cPrinter1.PictureX = 500
        cPrinter1.PictureY = 4000
        ' The same temp file name is used on every click, so each save overwrites the previous
        ' picture.
        Dim sPicture As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "pic2print.bmp")
        Picture1.Image.Save(sPicture)
        cPrinter1.PictureFileAdd(sPicture)
        cPrinter1.PrintData()
    End Sub

    Private Sub cmdSetDefaultPrinter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetDefaultPrinter.Click
        cPrinter1.SetDefaultPrinter(cboPrinters.Text)
    End Sub

    Private Sub cPrinter1_StatusJob(ByVal eventSender As System.Object, ByVal eventArgs As AxPRINTER_ACTIVEX.__cPrinter_StatusJobEvent) Handles cPrinter1.StatusJob
        txtJobStatus.Text = eventArgs.sStatus
    End Sub

    Private Sub cPrinter1_StatusPrinter(ByVal eventSender As System.Object, ByVal eventArgs As AxPRINTER_ACTIVEX.__cPrinter_StatusPrinterEvent) Handles cPrinter1.StatusPrinter
        txtPrinterStatus.Text = eventArgs.sStatus
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Init runs before GetPrinters queries the control, and DeInit in FormClosed is its
        ' counterpart.
        cPrinter1.Init("Trial Mode.")
        GetPrinters()
        ' Setting SelectedIndex raises cboOrientation_SelectedIndexChanged, so the first list
        ' entry sets the starting orientation.
        cboOrientation.SelectedIndex = 0
        cPrinter1.StatusOpen(cboPrinters.Text)
    End Sub
    Private Sub GetPrinters()
        Dim lPrinters As Long
        Dim iCont As Integer
        ' The count comes back first, and names are then fetched by 1-based index from 1 to the
        ' count; a count of zero adds nothing.
        lPrinters = cPrinter1.GetPrintersX()
        For iCont = 1 To lPrinters
            cboPrinters.Items.Add(cPrinter1.GetPrinterXVal(iCont))
        Next
        cboPrinters.Text = cPrinter1.GetDefaultPrinter()
    End Sub
    ''' <summary>
    ''' Repeats GetPrinters with an Integer count; calling it after GetPrinters would add every
    ''' printer again, since the list is never cleared.
    ''' </summary>
    Private Sub GetPrintersX()
        Dim lPrinters As Integer
        Dim iCont As Integer
        lPrinters = cPrinter1.GetPrintersX()
        For iCont = 1 To lPrinters
            cboPrinters.Items.Add(cPrinter1.GetPrinterXVal(iCont))
        Next
        cboPrinters.Text = cPrinter1.GetDefaultPrinter()
    End Sub

    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Pairs with the Init call made in frmMain_Load.
        cPrinter1.DeInit()
    End Sub
End Class
