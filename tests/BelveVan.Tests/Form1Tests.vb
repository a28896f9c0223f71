Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports BelveVan
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test runs Form1 in a fresh working folder, with the setup script's ticket service
' stand-in and cups-pdf printer (each print lands as a PDF in ~/PDF).
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of the class for each test, so each test gets its own random
    ''' folder under the temp path.
    ''' </summary>
    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Restored in Dispose before the folder is deleted, so later tests don't run inside a
    ''' directory that no longer exists.
    ''' </summary>
    ReadOnly startFolder As String = Directory.GetCurrentDirectory()
    ReadOnly pdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
    ''' <summary>
    ''' The yyyyMMdd stamp matches the daily log names that LogLines and the seeding tests build,
    ''' such as "2log" &amp; today &amp; ".txt".
    ''' </summary>
    ReadOnly today As String = Now.ToString("yyyyMMdd")
    ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick runs on the UI thread. It keeps firing while a
    ''' modal MessageBox runs its own message loop, which would otherwise block the test.
    ''' </summary>
    ReadOnly closer As New Timer With {.Interval = 100}
    Dim f As Form1
    ''' <summary>
    ''' A snapshot of the PDF folder, so counts and texts take in only the pages printed by this
    ''' test.
    ''' </summary>
    Dim pdfsBefore As String()

    Sub New()
        ' Mono's WindowsFormsSynchronizationContext, installed by the first form, leaves the ticket
        ' service's reply waiting for a minute now and then; the program turns it off in
        ' My.Application, which the tests pass by, as they make Form1 directly.
        WindowsFormsSynchronizationContext.AutoInstall = False
        ' The working folder becomes the new folder, so the relative files Form1 reads and writes
        ' (abo.txt and the logs) start empty for each test.
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Directory.CreateDirectory(pdfFolder)
        pdfsBefore = Directory.GetFiles(pdfFolder)
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        closer.Dispose()
        ' f is Nothing when a test never calls Start, as in the Logging test.
        f?.Dispose()
        Directory.SetCurrentDirectory(startFolder)
        ' Deleting recursively also removes the log files and abo.txt that the test created.
        Directory.Delete(folder, True)
    End Sub

    Private Sub Start(abo As Boolean)
        ' An abo.txt in the working folder selects subscription mode; StartShowsTheMenuOfItsMode
        ' checks the menus this gives. It is written before the form is made.
        If abo Then File.WriteAllText("abo.txt", "")
        f = New Form1
        ' The timer starts before Show, so a box raised while the form loads is closed as well.
        closer.Start()
        f.Show()
    End Sub

    ' MessageBox.Show is modal: the timer closes each box and keeps its text (Mono's MessageBoxForm
    ' holds it in msgbox_text).
    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        ' Every open form other than f is treated as a message box. ToList copies the list first,
        ' because closing a form changes Application.OpenForms during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot f).ToList()
            messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub

    ''' <summary>
    ''' Polls every 200 ms for up to 30 seconds, then asserts an exact count, so an extra page fails
    ''' too. With 5 PDFs before and pages = 3, it waits for 8.
    ''' </summary>
    Private Sub AssertPrinted(pages As Integer)
        Dim deadline As Date = Now.AddSeconds(30)
        While Directory.GetFiles(pdfFolder).Length < pdfsBefore.Length + pages AndAlso Now < deadline
            Threading.Thread.Sleep(200)
        End While
        Assert.Equal(pdfsBefore.Length + pages, Directory.GetFiles(pdfFolder).Length)
    End Sub

    ' The text (pdftotext) of each page printed since the test began, once cups-pdf has finished it.
    Private Function PrintedTexts() As String()
        Return Directory.GetFiles(pdfFolder).Except(pdfsBefore).Select(
            Function(pdf)
                Dim deadline As Date = Now.AddSeconds(30)
                ' cups-pdf writes the file over time; waiting for the %%EOF trailer keeps
                ' pdftotext from reading half a file.
                While Not File.ReadAllText(pdf).TrimEnd().EndsWith("%%EOF") AndAlso Now < deadline
                    Threading.Thread.Sleep(200)
                End While
                ' The "-" argument sends the text to standard output, which is read back. The path
                ' is quoted so spaces survive.
                Dim info As New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                Return Process.Start(info).StandardOutput.ReadToEnd()
            End Function).ToArray()
    End Function

    Private Sub Scan(barcode As String)
        ' A visible Toegang menu means wristband mode, so the matching menu item is clicked before
        ' the barcode is typed.
        If f.ToegangToolStripMenuItem.Visible Then
            f.PrintFamilieToolStripMenuItem.PerformClick()
        Else
            f.PrintABOToolStripMenuItem.PerformClick()
        End If
        ' The form is expected to act on this assignment alone; no key or button press follows.
        f.txtFamily.Text = barcode
    End Sub

    Private Function LogLines(prefix As Integer) As String()
        ' Prefix 1 reads the subscription log and prefix 2 the wristband log, both for today in
        ' the working folder.
        Return File.ReadAllLines(prefix & "log" & today & ".txt")
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub StartShowsTheMenuOfItsMode(abo As Boolean)
        Start(abo)
        Assert.Equal("Welkom bij BelveVan!", f.lblInfo.Text)
        Assert.Equal(abo, f.AbonnementenToolStripMenuItem.Visible)
        Assert.Equal(Not abo, f.ToegangToolStripMenuItem.Visible)
        Assert.True(f.StatsToolStripMenuItem.Visible)
    End Sub

    <Fact>
    Sub PrintAboPrintsACardPerMemberAndLogsEach()
        Start(True)
        Scan("7100000002")
        AssertPrinted(3)
        Assert.Empty(messages)
        ' txtLog shows the newest line first, with a trailing empty line. The log file keeps print
        ' order, so the same three names appear in reverse.
        Assert.Equal({"Tom Janssens geprint!", "Els Janssens geprint!", "Piet Janssens geprint!", ""}, f.txtLog.Lines)
        ' Field 1 of each line is the full name, and its first word is the first name.
        Assert.Equal({"Piet", "Els", "Tom"}, LogLines(1).Select(Function(o) o.Split("|"c)(1).Split(" "c)(0)))
        Assert.All(LogLines(1), Sub(o) Assert.Contains("=7100000002|", o))
        Assert.Equal("Gelieve een abonnement te scannen.", f.lblInfo.Text)
    End Sub

    <Fact>
    Sub PrintFamilieFillsARowPerMember()
        Start(False)
        Scan("7100000003")
        Assert.Equal({"An", "Luc", "Sara", "Wout", "Nina", "Bart", "Lies"},
                     {f.txtVoornaam1, f.txtVoornaam2, f.txtVoornaam3, f.txtVoornaam4, f.txtVoornaam5, f.txtVoornaam6, f.txtVoornaam7}.Select(Function(o) o.Text))
        Assert.All({f.txtNaam1, f.txtNaam7}, Sub(o) Assert.Equal("Maes", o.Text))
        Assert.All({f.btnPrint1, f.btnPrint2, f.btnPrint3, f.btnPrint4, f.btnPrint5, f.btnPrint6, f.btnPrint7},
                   Sub(o) Assert.True(o.Visible AndAlso o.Enabled AndAlso o.Text = "PRINT"))
        Assert.True(f.btnPrintALL.Visible)
        Assert.Equal("Print de nodige bandjes van de familie", f.lblInfo.Text)
    End Sub

    <Fact>
    Sub PrintOnARowPrintsThatMembersWristband()
        Start(False)
        ' Row 2 of family 7100000002 is Els, the second member in print order.
        Scan("7100000002")
        f.btnPrint2.PerformClick()
        AssertPrinted(1)
        Assert.Empty(messages)
        Assert.Equal("PRINTED!", f.btnPrint2.Text)
        Assert.False(f.btnPrint2.Enabled)
        Assert.False(f.btnPrintALL.Enabled)
        Assert.True(f.btnPrint1.Enabled)
        Assert.Equal("Els Janssens geprint!", f.txtLog.Lines(0))
        Assert.EndsWith("=7100000002|Els Janssens|geprint!", Assert.Single(LogLines(2)))
        ' The printed barcode is the family barcode with the row number added: 7100000002 and row
        ' 2 give 71000000022.
        Assert.Contains("71000000022", Assert.Single(PrintedTexts()))
    End Sub

    <Fact>
    Sub PrintAllPrintsEveryVisibleRow()
        Start(False)
        Scan("7100000001")
        ' One row of another family is printed first, so the four pages are 1 from family
        ' 7100000001 plus 3 from PrintALL.
        f.btnPrint1.PerformClick()
        Scan("7100000002")
        f.btnPrintALL.PerformClick()
        AssertPrinted(4)
        Assert.Empty(messages)
        Assert.All({f.btnPrint1, f.btnPrint2, f.btnPrint3}, Sub(o) Assert.True(o.Text = "PRINTED!" AndAlso Not o.Enabled))
        Assert.False(f.btnPrint4.Visible)
        Assert.False(f.btnPrintALL.Enabled)
        ' Only the first log line comes from family 7100000001, which is why Skip(1) precedes the
        ' barcode check below.
        Assert.Equal({"Jan Peeters", "Piet Janssens", "Els Janssens", "Tom Janssens"}, LogLines(2).Select(Function(o) o.Split("|"c)(1)))
        Assert.All(LogLines(2).Skip(1), Sub(o) Assert.Contains("=7100000002|", o))
        Assert.Equal("Tom Janssens geprint!", f.txtLog.Lines(0))
        Assert.Contains(PrintedTexts(), Function(o) o.Contains("71000000023"))
    End Sub

    <Fact>
    Sub NieuwToegangPrintsAWristbandLoggedTerplaatse()
        Start(False)
        ' A typed member has no barcode, so the log records "terplaatse" as its origin. The row is
        ' then cleared and re-enabled for the next entry.
        f.NieuwToegangToolStripMenuItem.PerformClick()
        f.txtVoornaam1.Text = "Jan"
        f.txtNaam1.Text = "Smet"
        f.btnPrint1.PerformClick()
        AssertPrinted(1)
        Assert.Empty(messages)
        Assert.EndsWith("=terplaatse|Jan Smet|geprint!", Assert.Single(LogLines(2)))
        Assert.Equal("", f.txtVoornaam1.Text & f.txtNaam1.Text)
        Assert.True(f.btnPrint1.Enabled)
    End Sub

    <Fact>
    Sub MembersInTodays2logShowPrintedAndHidePrintAll()
        ' A line in today's wristband log marks Els as printed before the form starts, so her row
        ' comes up disabled.
        File.WriteAllText("2log" & today & ".txt", "1/1/2026 10:00:00=7100000002|Els Janssens|geprint!" & vbLf)
        Start(False)
        Scan("7100000002")
        Assert.True(f.btnPrint2.Visible)
        Assert.False(f.btnPrint2.Enabled)
        Assert.Equal("PRINTED!", f.btnPrint2.Text)
        Assert.True(f.btnPrint1.Enabled AndAlso f.btnPrint3.Enabled)
        Assert.False(f.btnPrintALL.Visible)
    End Sub

    <Fact>
    Sub AdminModeReenablesThePrintButtons()
        ' Piet is seeded as printed and Els is printed by the click, leaving only Tom open until
        ' admin mode.
        File.WriteAllText("2log" & today & ".txt", "1/1/2026 10:00:00=7100000002|Piet Janssens|geprint!" & vbLf)
        Start(False)
        Scan("7100000002")
        f.btnPrint2.PerformClick()
        AssertPrinted(1)
        f.txtFamily.Text = "admin"
        Assert.True(f.btnPrint1.Enabled)
        ' The family has three members, so row 4 is neither shown nor re-enabled.
        Assert.False(f.btnPrint4.Enabled AndAlso f.btnPrint4.Visible)
        Assert.True(f.btnPrintALL.Visible AndAlso f.btnPrintALL.Enabled)
        Assert.Equal("admin mode geactiveerd!", f.txtLog.Lines(0))
        Assert.EndsWith("|admin mode geactiveerd!", File.ReadAllLines("log.txt").Last())
    End Sub

    <Fact>
    Sub StatsCountsTodaysCards()
        ' Only the number of lines in today's subscription log is counted; the text before "=" is
        ' not checked.
        File.WriteAllLines("1log" & today & ".txt", {"d=7100000002|Piet Janssens|geprint!", "d=7100000002|Els Janssens|geprint!"})
        Start(True)
        f.StatsToolStripMenuItem.PerformClick()
        Assert.Equal("2 abonnementen afgedrukt vandaag.", f.txtLog.Lines(0))
    End Sub

    <Fact>
    Sub StatsCountsTodaysWristbandsByOrigin()
        ' Two of the three lines have the "terplaatse" origin and the rest count as coming from a
        ' subscription.
        File.WriteAllLines("2log" & today & ".txt", {"d=terplaatse|Jan Smet|geprint!", "d=7100000002|Els Janssens|geprint!", "d=terplaatse|Ria Smet|geprint!"})
        Start(False)
        f.StatsToolStripMenuItem.PerformClick()
        Assert.Equal({"3 bandjes afgedrukt vandaag.", "waarvan 2 terplaatse aangemaakt", "en 1 vanuit een abonnement."}, f.txtLog.Lines.Take(3))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub ExitClosesTheProgram(abo As Boolean)
        Start(abo)
        ' Each mode has its own EXIT menu item.
        If abo Then f.EXITToolStripMenuItem.PerformClick() Else f.EXITToolStripMenuItem1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub UnknownBarcodeIsReported(abo As Boolean)
        Start(abo)
        Scan("7199999999")
        Assert.Equal({"kan niets terugvinden met het nummer 7199999999"}, messages)
        Assert.False(f.btnPrint1.Visible)
        Assert.Equal("", f.txtLog.Text)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Sub UnreachableServiceIsReported(abo As Boolean)
        ' Each new client reads its endpoint from the loaded config, which Mono lets the test change:
        ' port 1, where nothing listens.
        Dim endpoint As ServiceModel.Configuration.ChannelEndpointElement = CType(Configuration.ConfigurationManager.GetSection("system.serviceModel/client"), ServiceModel.Configuration.ClientSection).Endpoints(0)
        Dim address As Uri = endpoint.Address
        ' The address is restored in Finally, so a failing test leaves the right endpoint for the
        ' tests that follow.
        endpoint.Address = New Uri("http://localhost:1/Service1.asmx")
        Try
            Start(abo)
            Scan("7100000002")
        Finally
            endpoint.Address = address
        End Try
        ' Only the count is checked, because the text comes from the connection error.
        Assert.Single(messages)
        Assert.False(f.btnPrint1.Visible)
        Assert.Equal("", f.txtLog.Text)
    End Sub

    <Fact>
    Sub SubscriptionsAlreadyPrintedAreNotPrintedAgain()
        Start(True)
        Scan("7100000004")
        Assert.Equal({"abonnementen reeds afgedrukt!"}, messages)
        Assert.Equal("", f.txtLog.Text)
        ' No today's subscription log exists afterwards, so nothing was printed for the family.
        Assert.False(File.Exists("1log" & today & ".txt"))
    End Sub

    <Theory>
    <InlineData(True, "Geen abonnement gevonden")>
    <InlineData(False, "Geen gegevens gevonden")>
    Sub ScanThatIsNoBarcodeIsRefused(abo As Boolean, info As String)
        Start(abo)
        ' The scan is refused with a label text and an empty field, and no box is shown.
        Scan("1234567890")
        Assert.Equal(info, f.lblInfo.Text)
        Assert.Equal("", f.txtFamily.Text)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Sub LoggingAppendsToTheDailyFileAndCopiesToLogTxt()
        Dim l As New Logging
        ' Logging is used without the form: each call appends to the daily file for its prefix and
        ' adds a copy to log.txt ending in the file name and the text.
        l.Log("een", 2)
        l.Log("twee", 2)
        Assert.Equal({"een", "twee"}, LogLines(2))
        Dim copies As String() = File.ReadAllLines("log.txt")
        Assert.Equal(2, copies.Length)
        Assert.EndsWith("|2log" & today & "|twee", copies(1))
    End Sub
End Class
