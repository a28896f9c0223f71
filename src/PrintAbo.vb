' Prints one label carrying a name, a company, and a code shown both as text and as a QR image.
' print stores its arguments in fields and encodes the QR image before starting the print. The
' PrintPage handler calls DrawIt, which reads those fields, so they must be set before Print runs.
' The page goes to the default printer with no preview.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports ThoughtWorks.QRCode.Codec

Public Class PrintAbo
    Dim pd As PrintDocument
    Dim preview As PrintPreviewDialog
    Dim company As String
    Dim naam As String
    Dim barcode As String
    Dim QRcode As Image

    Sub print(strnaam As String, strCompany As String, strBarcode As String)
        Try
            company = strCompany
            naam = strnaam
            barcode = strBarcode
            Dim qe As QRCodeEncoder = New QRCodeEncoder()
            qe.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            ' Version 1 is a fixed 21x21-module grid, and scale 2 makes each module 2 pixels, so
            ' the code is about 42 pixels across. In byte mode at level L this version holds at
            ' most 17 bytes.
            qe.QRCodeScale = 2
            qe.QRCodeVersion = 1
            qe.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
            QRcode = qe.Encode(strBarcode)
            pd = New PrintDocument
            AddHandler pd.PrintPage, AddressOf Me.pd_Print
            ' StandardPrintController prints without the progress dialog. Print then raises
            ' PrintPage once, since HasMorePages is never set.
            pd.PrintController = New StandardPrintController
            pd.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub pd_Print(sender As Object, e As PrintPageEventArgs)
        DrawIt(e.Graphics)
    End Sub

    Private Sub DrawIt(G As Graphics)
        Dim f As Font
        f = New Font("Calibri", 10, FontStyle.Bold)
        ' Units are the page default of hundredths of an inch: the name box spans y 145 to 205,
        ' and the company box sits directly below at y 205 to 265, both 2 inches wide from x 10.
        Dim r As Rectangle = New Rectangle(10, 145, 200, 60)
        Dim rb As Rectangle = New Rectangle(10, 205, 200, 60)
        Dim Strfor As New StringFormat()
        Strfor.Alignment = StringAlignment.Center
        Strfor.LineAlignment = StringAlignment.Center
        G.DrawString(naam.ToUpper, f, Brushes.Black, r, Strfor)
        G.DrawString(company.ToUpper, f, Brushes.Black, rb, Strfor)
        ' The QR image and the code text at y 270 are placed at fixed points, not centred by
        ' measuring their size.
        G.DrawImage(QRcode, 85, 210)
        G.DrawString(barcode, f, Brushes.Black, 70, 270)
        G.DrawRectangle(Pens.Black, r)
        G.DrawRectangle(Pens.Black, rb)
        f.Dispose()
        Strfor.Dispose()
    End Sub
End Class
