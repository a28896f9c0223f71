' Prints a name label: printBandje stores the name and barcode in fields, encodes the barcode as a
' QR image and prints one page. pd_Print handles PrintPage and draws from those fields, so they
' must be set before Print runs. Any failure shows in a message box.
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports ThoughtWorks.QRCode.Codec

Public Class PrintBandje
    Dim pd As PrintDocument
    Dim naam As String
    Dim barcode As String
    Dim QRcode As Image

    Sub printBandje(strNaam As String, strBarcode As String)
        Try
            naam = strNaam
            barcode = strBarcode
            Dim qe As QRCodeEncoder = New QRCodeEncoder()
            qe.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
            qe.QRCodeScale = 2
            ' Version 1 at level L fixes the symbol size, so a barcode too long for it throws in
            ' Encode and reaches the catch.
            qe.QRCodeVersion = 1
            qe.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
            QRcode = qe.Encode(strBarcode)
            pd = New PrintDocument
            AddHandler pd.PrintPage, AddressOf Me.pd_Print
            ' StandardPrintController prints without the progress dialog.
            pd.PrintController = New StandardPrintController
            pd.Print()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub pd_Print(sender As Object, e As PrintPageEventArgs)
        Dim f As Font = New Font("Calibri", 10, FontStyle.Bold)
        ' Units are hundredths of an inch: the name, then the QR code with the barcode beside it.
        e.Graphics.DrawString(naam.ToUpper, f, Brushes.Black, 10, 10)
        e.Graphics.DrawImage(QRcode, 10, 40)
        e.Graphics.DrawString(barcode, f, Brushes.Black, 80, 60)
        f.Dispose()
    End Sub
End Class
