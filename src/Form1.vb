Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Chosen once in Form1_Load from whether abo.txt exists. True sends each scan in
    ''' txtFamily_TextChanged to printOnlineBadgeTicketing. False sends it to the family wristband
    ''' screen with one PRINT button per member.
    ''' </summary>
    Dim blnAbo As Boolean 'false als bon => iets anders als betaling
    ''' <summary>
    ''' True only after NieuwToegangToolStripMenuItem_Click, where btnPrint1 prints a single
    ''' hand-typed wristband and keeps the row open for the next entry. False makes btnPrint1 behave
    ''' like the other per-member buttons.
    ''' </summary>
    Dim newBandje As Boolean 'bepaal of er een toegangsbaar gedrukt wordt of een nieuw bandje toegevoegd
    ''' <summary>
    ''' Set True before a family is listed and cleared as soon as any member is found in today's
    ''' wristband log. It decides whether btnPrintALL is shown at the end of the lookup.
    ''' </summary>
    Dim blnPrintall As Boolean
    Dim blnClose As Boolean 'voor alles om te printen

    ''' <summary>
    ''' Copy of the scanned code, taken before clearfields and the final reset empty txtFamily. The
    ''' print buttons build each wristband number from this copy plus the slot digit.
    ''' </summary>
    Dim strFamily As String '10 cijfers
    ''' <summary>
    ''' Log(text, n) is called with 1 for subscription prints, with 2 for wristband prints, and
    ''' without a level for errors and admin mode.
    ''' </summary>
    Dim l As New Logging

    ''' <summary>
    ''' After MakeList* runs, it holds the text after "=" of each log line, e.g. "7112345678|first
    ''' last|geprint!". Family rows are matched against it by exact string equality.
    ''' </summary>
    Dim bandjeslist As New List(Of String)
    ''' <summary>
    ''' Filled in step with bandjeslist. It holds only the first "|" field of each log line: the
    ''' family code, or "terplaatse" for hand-made wristbands.
    ''' </summary>
    Dim druklist As New List(Of String)
    Dim abolist As New List(Of String)


    Private Sub EXITToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Handles one scanned subscription in subscription mode. It asks the web service for the names
    ''' on the code, then prints one subscription per name through PrintAbo and logs each one at
    ''' level 1.
    ''' </summary>
    Private Sub printOnlineBadgeTicketing()
        Try
            Dim intETicket As Integer
            Dim gresult As String
            Dim client As New ServiceReference1.Service1SoapClient
            Dim aboPrinter As New PrintAbo
            blnClose = False

            ' The service gets only the last 8 characters of the trimmed scan. For example,
            ' "7112345678" is sent as "12345678".
            gresult = client.GetTicketNames(Strings.Right(Trim(txtFamily.Text), 8))
            client.Close()
            ' Reply codes: a leading "$" means already printed and "0" means unknown. Anything
            ' else is a name list in the form "prefix=first_last|first_last|".
            If gresult(0) = "$" Then
                MessageBox.Show("abonnementen reeds afgedrukt!")

            ElseIf gresult = "0" Then
                MessageBox.Show("kan niets terugvinden met het nummer " & txtFamily.Text)

            Else
                ' Only the text between the first and second "=" is used. Each "|" entry in it is
                ' one family member, with first and last name separated by "_".
                Dim parts() As String = gresult.Split("=")
                Dim Lines() As String = parts(1).Split("|")

                Dim strFname As String
                Dim strLName As String
                lblInfo.Text = "printen van abonemment per familielid..."
                Me.Refresh()
                ' The loop stops at Count - 1, so the last "|" segment is never printed. For
                ' "x=A_B|C_D|", Lines is {"A_B", "C_D", ""}. Two subscriptions are printed and the
                ' empty tail is skipped.
                For intETicket = 1 To Lines.Count - 1
                    strFname = Lines(intETicket - 1).Split("_")(0)
                    strLName = Lines(intETicket - 1).Split("_")(1)

                    ' The second argument to print is passed as an empty string, and the third is
                    ' the trimmed scanned code.
                    aboPrinter.print(strFname & " " & strLName, "", Trim(txtFamily.Text))
                    logadd(strFname & " " & strLName & " geprint!")
                    ' Written as "time=code|first last|geprint!". The MakeList* routines split
                    ' lines of this form back at "=" and "|".
                    l.Log(Now.ToString & "=" & Trim(txtFamily.Text) & "|" & strFname & " " & strLName & "|geprint!", 1)

                Next

            End If

            lblInfo.Text = "Gelieve een abonnement te scannen."
            Me.Refresh()
            ' Emptying txtFamily fires txtFamily_TextChanged again. With zero characters neither
            ' of its branches acts, so the field is simply ready for the next scan.
            txtFamily.Text = ""
            txtFamily.Focus()
        Catch ex As Exception
            ' The exception is identified by its message text alone. Only this exact message
            ' becomes the "no result" dialog; every other error is shown and logged.
            If ex.Message = "Sequence contains no elements" Then
                MessageBox.Show("Geen resultaat gevonden!")
                txtFamily.Text = ""
            Else
                MessageBox.Show(ex.Message)
                l.Log(ex.Message)

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Prepends rather than appends, so the newest line is always at the top of txtLog. Callers
    ''' that add several lines must add them in reverse reading order.
    ''' </summary>
    Private Sub logadd(ByVal str As String)
        Dim x As String = txtLog.Text
        Me.txtLog.Text = str & vbCrLf & x
    End Sub

    ''' <summary>
    ''' Runs on every character a scanner or keyboard puts into txtFamily. Nothing happens until the
    ''' text reaches 10 characters starting with "71", or passes 9 characters without matching.
    ''' </summary>
    Private Sub txtFamily_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFamily.TextChanged
        If blnAbo Then
            ' In subscription mode the length is measured on the trimmed text, so surrounding
            ' spaces from the scanner do not block a match.
            If Len(Trim(txtFamily.Text)) = 10 And Strings.Left(txtFamily.Text, 2) = "71" Then
                strFamily = txtFamily.Text
                printOnlineBadgeTicketing()
                'check if printedtickets
            ElseIf Len(txtFamily.Text) > 9 Then
                clearfields()
                ' Setting Text here re-enters this handler with an empty string, which falls
                ' through every branch without effect.
                txtFamily.Text = ""
                lblInfo.Text = "Geen abonnement gevonden"
            End If
        Else
            ' Wristband mode checks the untrimmed length, so a scan with a trailing space is 11
            ' characters and is cleared by the final Else instead of looked up.
            If Len(txtFamily.Text) = 10 And Strings.Left(txtFamily.Text, 2) = "71" Then
                ' Saved before clearfields runs below, because clearfields empties txtFamily and
                ' the print buttons need the code afterwards.
                strFamily = txtFamily.Text
                btnClear.Visible = False
                lblInfo.Text = "zoeken naar familieleden..."
                Me.Refresh()
                Try
                    Dim x As String
                    Dim client As New ServiceReference1.Service1SoapClient
                    x = client.GetTicketNames(Strings.Right(Trim(txtFamily.Text), 8))
                    client.Close()
                    ' Only "0" is handled as not found here; a "$" reply is parsed as a name list
                    ' like any other.
                    If x = "0" Then
                        MessageBox.Show("kan niets terugvinden met het nummer " & txtFamily.Text)
                    Else
                        ' The order matters. clearfields first wipes the previous family and
                        ' lblInfo, then today's wristband log is reloaded so the PRINTED! checks
                        ' below see prints made since the last lookup.
                        clearfields()
                        MakeListBandjesTODAY()
                        blnPrintall = True
                        ' Same reply format as in printOnlineBadgeTicketing. The trailing segment
                        ' after the last "|" is skipped by the Count - 1 bound.
                        Dim parts() As String = x.Split("=")
                        Dim Lines() As String = parts(1).Split("|")
                        Dim strFname As String
                        Dim strLName As String
                        Dim strFname2 As String
                        Dim strLName2 As String
                        Dim strFname3 As String
                        Dim strLName3 As String
                        Dim strFname4 As String
                        Dim strLName4 As String
                        Dim strFname5 As String
                        Dim strLName5 As String
                        Dim strFname6 As String
                        Dim strLName6 As String
                        Dim strFname7 As String
                        Dim strLName7 As String

                        ' Entry n fills row n on screen, and only rows 1 to 7 exist. An eighth or
                        ' later name still runs through the loop but matches no If block and is
                        ' not displayed.
                        For intETicket = 1 To Lines.Count - 1
                            If intETicket = 1 Then
                                'on our list?
                                strFname = Lines(intETicket - 1).Split("_")(0)
                                strLName = Lines(intETicket - 1).Split("_")(1)

                                txtVoornaam1.Visible = True
                                txtVoornaam1.Text = strFname
                                txtNaam1.Visible = True
                                txtNaam1.Text = strLName
                                ' The key is rebuilt exactly as the print buttons log it, e.g.
                                ' "7112345678|Ann X|geprint!". A member already printed today gets
                                ' a disabled PRINTED! button and suppresses PRINT ALL.
                                If bandjeslist.Contains(strFamily & "|" & strFname & " " & strLName & "|geprint!") Then
                                    btnPrint1.Visible = True
                                    btnPrint1.Enabled = False

                                    btnPrint1.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint1.Visible = True
                                    btnPrint1.Enabled = True
                                    btnPrint1.Text = "PRINT"
                                End If

                            End If
                            If intETicket = 2 Then
                                strFname2 = Lines(intETicket - 1).Split("_")(0)
                                strLName2 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam2.Visible = True
                                txtVoornaam2.Text = strFname2
                                txtNaam2.Visible = True
                                txtNaam2.Text = strLName2
                                If bandjeslist.Contains(strFamily & "|" & strFname2 & " " & strLName2 & "|geprint!") Then
                                    btnPrint2.Visible = True
                                    btnPrint2.Enabled = False

                                    btnPrint2.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint2.Visible = True
                                    btnPrint2.Enabled = True

                                    btnPrint2.Text = "PRINT"
                                End If

                            End If
                            If intETicket = 3 Then
                                strFname3 = Lines(intETicket - 1).Split("_")(0)
                                strLName3 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam3.Visible = True
                                txtVoornaam3.Text = strFname3
                                txtNaam3.Visible = True
                                txtNaam3.Text = strLName3
                                If bandjeslist.Contains(strFamily & "|" & strFname3 & " " & strLName3 & "|geprint!") Then
                                    btnPrint3.Visible = True
                                    btnPrint3.Enabled = False

                                    btnPrint3.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint3.Visible = True
                                    btnPrint3.Enabled = True

                                    btnPrint3.Text = "PRINT"
                                End If

                            End If
                            If intETicket = 4 Then
                                strFname4 = Lines(intETicket - 1).Split("_")(0)
                                strLName4 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam4.Visible = True
                                txtVoornaam4.Text = strFname4
                                txtNaam4.Visible = True
                                txtNaam4.Text = strLName4
                                If bandjeslist.Contains(strFamily & "|" & strFname4 & " " & strLName4 & "|geprint!") Then
                                    btnPrint4.Visible = True
                                    btnPrint4.Enabled = False
                                    btnPrint4.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint4.Visible = True
                                    btnPrint4.Enabled = True

                                    btnPrint4.Text = "PRINT"
                                End If

                            End If
                            If intETicket = 5 Then
                                strFname5 = Lines(intETicket - 1).Split("_")(0)
                                strLName5 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam5.Visible = True
                                txtVoornaam5.Text = strFname5
                                txtNaam5.Visible = True
                                txtNaam5.Text = strLName5
                                If bandjeslist.Contains(strFamily & "|" & strFname5 & " " & strLName5 & "|geprint!") Then
                                    btnPrint5.Visible = True
                                    btnPrint5.Enabled = False
                                    btnPrint5.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint5.Visible = True
                                    btnPrint5.Enabled = True
                                    btnPrint5.Text = "PRINT"
                                End If

                            End If
                            If intETicket = 6 Then
                                strFname6 = Lines(intETicket - 1).Split("_")(0)
                                strLName6 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam6.Visible = True
                                txtVoornaam6.Text = strFname6
                                txtNaam6.Visible = True
                                txtNaam6.Text = strLName6
                                If bandjeslist.Contains(strFamily & "|" & strFname6 & " " & strLName6 & "|geprint!") Then
                                    btnPrint6.Visible = True
                                    btnPrint6.Enabled = False
                                    btnPrint6.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint6.Visible = True
                                    btnPrint6.Enabled = True

                                    btnPrint6.Text = "PRINT"
                                End If
                            End If
                            If intETicket = 7 Then
                                strFname7 = Lines(intETicket - 1).Split("_")(0)
                                strLName7 = Lines(intETicket - 1).Split("_")(1)
                                txtVoornaam7.Visible = True
                                txtVoornaam7.Text = strFname7
                                txtNaam7.Visible = True
                                txtNaam7.Text = strLName7
                                If bandjeslist.Contains(strFamily & "|" & strFname7 & " " & strLName7 & "|geprint!") Then
                                    btnPrint7.Visible = True
                                    btnPrint7.Enabled = False
                                    btnPrint7.Text = "PRINTED!"
                                    blnPrintall = False
                                Else
                                    btnPrint7.Visible = True
                                    btnPrint7.Enabled = True
                                    btnPrint7.Text = "PRINT"
                                End If
                            End If
                        Next
                        lblNaam.Visible = True
                        lblVoornaam.Visible = True
                        ' PRINT ALL is offered only when no member of this family is in today's
                        ' log, so a print-all cannot repeat an earlier single print.
                        If blnPrintall = True Then
                            btnPrintALL.Visible = True
                            btnPrintALL.Enabled = True
                        Else
                            btnPrintALL.Visible = False
                        End If

                        lblInfo.Text = "Print de nodige bandjes van de familie"
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    l.Log(ex.Message)
                End Try
                ' Clears the scan field whether or not the lookup succeeded; strFamily keeps the
                ' code for the print buttons.
                txtFamily.Text = ""
            ElseIf txtFamily.Text = "admin" Then
                If btnPrint1.Visible Then btnPrint1.Enabled = True
                If btnPrint2.Visible Then btnPrint2.Enabled = True
                If btnPrint3.Visible Then btnPrint3.Enabled = True
                If btnPrint4.Visible Then btnPrint4.Enabled = True
                If btnPrint5.Visible Then btnPrint5.Enabled = True
                If btnPrint6.Visible Then btnPrint6.Enabled = True
                If btnPrint7.Visible Then btnPrint7.Enabled = True
                btnPrintALL.Visible = True
                btnPrintALL.Enabled = True
                txtFamily.Text = ""
                logadd("admin mode geactiveerd!")
                l.Log("admin mode geactiveerd!")

            Else
                ' Any other text longer than 9 characters is treated as a bad scan and the screen
                ' is reset.
                If Len(txtFamily.Text) > 9 Then
                    clearfields()
                    txtFamily.Text = ""
                    lblInfo.Text = "Geen gegevens gevonden"
                End If

            End If
        End If


    End Sub


    ''' <summary>
    ''' Opens the scan screen without touching newBandje or the row controls beyond what clearfields
    ''' resets.
    ''' </summary>
    Private Sub PrintABOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintABOToolStripMenuItem.Click
        clearfields()
        grpNewAbo.Visible = True
        lblInfo.Text = "Gelieve een abonnement te scannen"
        txtFamily.Visible = True
        txtFamily.Focus()
    End Sub

    ''' <summary>
    ''' Resets newBandje, so btnPrint1 goes back to printing with strFamily after a hand-entry
    ''' session, then shows only the scan field.
    ''' </summary>
    Private Sub PrintFamilieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintFamilieToolStripMenuItem.Click
        clearfields()
        newBandje = False
        grpNewAbo.Visible = True
        lblInfo.Text = "Gelieve een abonnement te scannen"
        txtFamily.Visible = True
        txtFamily.Focus()
        txtVoornaam1.Visible = False
        txtVoornaam2.Visible = False
        txtVoornaam3.Visible = False
        txtVoornaam4.Visible = False
        txtVoornaam5.Visible = False
        txtVoornaam6.Visible = False
        txtVoornaam7.Visible = False

        txtNaam1.Visible = False
        txtNaam2.Visible = False
        txtNaam3.Visible = False
        txtNaam4.Visible = False
        txtNaam5.Visible = False
        txtNaam6.Visible = False
        txtNaam7.Visible = False

        btnAboAdd.Visible = False


        btnAdd1.Visible = False
        btnAdd2.Visible = False
        btnAdd3.Visible = False
        btnAdd4.Visible = False
        btnAdd5.Visible = False
        btnAdd6.Visible = False


        btnPrint1.Visible = False
        btnPrint2.Visible = False
        btnPrint3.Visible = False
        btnPrint4.Visible = False
        btnPrint5.Visible = False
        btnPrint6.Visible = False
        btnPrint7.Visible = False

        btnPrintALL.Visible = False


        lblNaam.Visible = False
        lblVoornaam.Visible = False

    End Sub


    ''' <summary>
    ''' The mode is fixed for the session. It depends on abo.txt being in the working directory:
    ''' with it only the subscription menu is shown, without it only the wristband menu.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = "Welkom bij BelveVan!"
        grpNewAbo.Visible = False
        If File.Exists("abo.txt") Then
            AbonnementenToolStripMenuItem.Visible = True
            ToegangToolStripMenuItem.Visible = False
            blnAbo = True
            newBandje = False
            'abonnementen
        Else
            'print
            AbonnementenToolStripMenuItem.Visible = False
            ToegangToolStripMenuItem.Visible = True

            blnAbo = False
            newBandje = False
        End If

    End Sub

    ''' <summary>
    ''' Hand-entry mode for a single wristband: the scan field is hidden and only row 1 with its
    ''' PRINT button is used.
    ''' </summary>
    Private Sub NieuwToegangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NieuwToegangToolStripMenuItem.Click
        clearfields()
        grpNewAbo.Visible = True
        lblInfo.Text = "Vul de gegevens en druk op print"
        txtFamily.Visible = False
        lblVoornaam.Visible = True
        lblNaam.Visible = True
        txtNaam1.Visible = True
        txtVoornaam1.Visible = True
        txtVoornaam1.Focus()
        btnPrint1.Visible = True
        btnPrint1.Enabled = True
        btnPrint1.Text = "PRINT"
        newBandje = True
        ' Set after clearfields so it is not wiped. btnPrint1 uses it as the number prefix in this
        ' mode. Being 9 characters, it passes through txtFamily_TextChanged without a lookup or a
        ' clear.
        txtFamily.Text = "710010001"

    End Sub
    ''' <summary>
    ''' Returns the family screen to its empty state: all rows and buttons hidden, texts and
    ''' captions reset. Setting txtFamily.Text also fires txtFamily_TextChanged with an empty
    ''' string, which does nothing.
    ''' </summary>
    Sub clearfields()
        txtVoornaam1.Visible = False
        txtVoornaam2.Visible = False
        txtVoornaam3.Visible = False
        txtVoornaam4.Visible = False
        txtVoornaam5.Visible = False
        txtVoornaam6.Visible = False
        txtVoornaam7.Visible = False

        txtNaam1.Visible = False
        txtNaam2.Visible = False
        txtNaam3.Visible = False
        txtNaam4.Visible = False
        txtNaam5.Visible = False
        txtNaam6.Visible = False
        txtNaam7.Visible = False

        btnAboAdd.Visible = False

        btnAdd1.Visible = False
        btnAdd2.Visible = False
        btnAdd3.Visible = False
        btnAdd4.Visible = False
        btnAdd5.Visible = False
        btnAdd6.Visible = False

        btnPrint1.Visible = False
        btnPrint2.Visible = False
        btnPrint3.Visible = False
        btnPrint4.Visible = False
        btnPrint5.Visible = False
        btnPrint6.Visible = False
        btnPrint7.Visible = False

        btnClear.Visible = False


        btnPrint1.Text = "PRINT"
        btnPrint2.Text = "PRINT"
        btnPrint3.Text = "PRINT"
        btnPrint4.Text = "PRINT"
        btnPrint5.Text = "PRINT"
        btnPrint6.Text = "PRINT"
        btnPrint7.Text = "PRINT"

        btnPrintALL.Visible = False


        lblNaam.Visible = False
        lblVoornaam.Visible = False


        txtFamily.Text = ""
        txtVoornaam1.Text = ""
        txtVoornaam2.Text = ""
        txtVoornaam3.Text = ""
        txtVoornaam4.Text = ""
        txtVoornaam5.Text = ""
        txtVoornaam6.Text = ""
        txtVoornaam7.Text = ""

        txtNaam1.Text = ""
        txtNaam2.Text = ""
        txtNaam3.Text = ""
        txtNaam4.Text = ""
        txtNaam5.Text = ""
        txtNaam6.Text = ""
        txtNaam7.Text = ""
        lblInfo.Text = ""

    End Sub

    ''' <summary>
    ''' Toggles row 2 and flips this button between "-" (row shown) and "+" (row hidden). The same
    ''' pattern continues through btnAdd6 for rows 3 to 7.
    ''' </summary>
    Private Sub btnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd1.Click
        ' A row can be removed only when the row after it is hidden, so rows disappear from the
        ' end backwards. Here row 2 stays while row 3 is visible.
        If btnPrint3.Visible = True Then Exit Sub
        If btnPrint2.Visible = True Then
            ' Removing a row also clears its names, so reopening it starts empty.
            txtVoornaam2.Text = ""
            txtVoornaam2.Visible = False
            txtNaam2.Text = ""
            txtNaam2.Visible = False
            btnAdd2.Visible = False
            btnPrint2.Visible = False
            btnAdd1.ForeColor = Color.Green
            btnAdd1.Text = "+"

            'remove btnAdd2

        Else
            txtVoornaam2.Visible = True
            txtNaam2.Visible = True
            btnAdd2.Visible = True
            btnPrint2.Visible = True
            btnAdd1.ForeColor = Color.Red
            btnAdd1.Text = "-"
        End If


    End Sub

    ''' <summary>
    ''' Same toggle for row 3, blocked while row 4 is visible.
    ''' </summary>
    Private Sub btnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd2.Click
        If btnPrint4.Visible = True Then Exit Sub
        If btnPrint3.Visible Then
            txtVoornaam3.Text = ""
            txtVoornaam3.Visible = False
            txtNaam3.Text = ""
            txtNaam3.Visible = False
            btnAdd3.Visible = False
            btnPrint3.Visible = False
            btnAdd2.ForeColor = Color.Green
            btnAdd2.Text = "+"
            'remove btnAdd3

        Else
            txtVoornaam3.Visible = True
            txtNaam3.Visible = True
            btnAdd3.Visible = True
            btnPrint3.Visible = True
            btnAdd2.ForeColor = Color.Red
            btnAdd2.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for row 4, blocked while row 5 is visible.
    ''' </summary>
    Private Sub btnAdd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd3.Click
        If btnPrint5.Visible = True Then Exit Sub
        If btnPrint4.Visible Then
            txtVoornaam4.Text = ""
            txtVoornaam4.Visible = False
            txtNaam4.Text = ""
            txtNaam4.Visible = False
            btnAdd4.Visible = False
            btnPrint4.Visible = False
            btnAdd3.ForeColor = Color.Green
            btnAdd3.Text = "+"
            'remove btnAdd4

        Else

            txtVoornaam4.Visible = True
            txtNaam4.Visible = True
            btnAdd4.Visible = True
            btnPrint4.Visible = True
            btnAdd3.ForeColor = Color.Red
            btnAdd3.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for row 5, blocked while row 6 is visible.
    ''' </summary>
    Private Sub btnAdd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd4.Click
        If btnPrint6.Visible = True Then Exit Sub
        If btnPrint5.Visible Then
            txtVoornaam5.Text = ""
            txtVoornaam5.Visible = False
            txtNaam5.Text = ""
            txtNaam5.Visible = False
            btnAdd5.Visible = False
            btnPrint5.Visible = False
            btnAdd4.ForeColor = Color.Green
            btnAdd4.Text = "+"
            'remove btnAdd5

        Else

            txtVoornaam5.Visible = True
            txtNaam5.Visible = True
            btnAdd5.Visible = True
            btnPrint5.Visible = True
            btnAdd4.ForeColor = Color.Red
            btnAdd4.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for row 6, blocked while row 7 is visible.
    ''' </summary>
    Private Sub btnAdd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd5.Click
        If btnPrint7.Visible = True Then Exit Sub
        If btnPrint6.Visible Then
            txtVoornaam6.Text = ""
            txtVoornaam6.Visible = False
            txtNaam6.Text = ""
            txtNaam6.Visible = False
            btnAdd6.Visible = False
            btnPrint6.Visible = False
            btnAdd5.ForeColor = Color.Green
            btnAdd5.Text = "+"

        Else

            txtVoornaam6.Visible = True
            txtNaam6.Visible = True
            btnAdd6.Visible = True
            btnPrint6.Visible = True
            btnAdd5.ForeColor = Color.Red
            btnAdd5.Text = "-"
        End If

    End Sub
    ''' <summary>
    ''' Row 7 is the last one, so there is no later row to guard against and no further add button
    ''' to show.
    ''' </summary>
    Private Sub btnAdd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd6.Click

        If btnPrint7.Visible Then
            txtVoornaam7.Text = ""
            txtVoornaam7.Visible = False
            txtNaam7.Text = ""
            txtNaam7.Visible = False
            btnPrint7.Visible = False
            btnAdd6.ForeColor = Color.Green
            btnAdd6.Text = "+"

        Else

            txtVoornaam7.Visible = True
            txtNaam7.Visible = True
            btnPrint7.Visible = True
            btnAdd6.ForeColor = Color.Red
            btnAdd6.Text = "-"
        End If

    End Sub
    Private Sub NieuwABOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NieuwABOToolStripMenuItem.Click
        Dim url As String
        url = "http://shop.zetes.be/stepfactory.aspx?agnt=YOUR_AGENT_ID"
        ' Hands the address to the operating system shell, which opens it with the default handler
        ' for web addresses.
        System.Diagnostics.Process.Start(url)
    End Sub

    Private Sub SearchABOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchABOToolStripMenuItem.Click
        Dim url As String
        url = "http://admin.zetes.be/"
        System.Diagnostics.Process.Start(url)
    End Sub

    ''' <summary>
    ''' Row 1 has two roles, chosen by newBandje: a hand-made wristband that can be printed
    ''' repeatedly, or the first family member, which is printed once.
    ''' </summary>
    Private Sub btnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1.Click
        If newBandje Then
            Dim p As New PrintBandje
            ' In hand-entry mode the number is the fixed text placed in txtFamily plus "1". The
            ' log line uses "terplaatse" in place of a family code, which is what the statistics
            ' count.
            p.printBandje(txtVoornaam1.Text & " " & txtNaam1.Text, txtFamily.Text & "1")
            logadd(txtVoornaam1.Text & " " & txtNaam1.Text & " geprint!")
            l.Log(Now.ToString & "=terplaatse|" & txtVoornaam1.Text & " " & txtNaam1.Text & "|geprint!", 2)
            ' The names are cleared and the button stays enabled, so the next visitor can be typed
            ' and printed straight away.
            txtVoornaam1.Text = ""
            txtNaam1.Text = ""
            txtVoornaam1.Focus()

        Else
            Dim p As New PrintBandje
            ' The wristband number is the stored family code with the slot digit appended, e.g.
            ' "7112345678" & "1" gives "71123456781".
            p.printBandje(txtVoornaam1.Text & " " & txtNaam1.Text, strFamily & "1")
            logadd(txtVoornaam1.Text & " " & txtNaam1.Text & " geprint!")
            ' This exact form is what MakeListBandjesTODAY splits and what the PRINTED! check
            ' rebuilds, so the format must not change on one side only.
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam1.Text & " " & txtNaam1.Text & "|geprint!", 2)

            btnPrint1.Text = "PRINTED!"
            btnPrint1.Enabled = False
            ' After any single print, PRINT ALL is disabled so the remaining members must be
            ' printed one by one and the printed one is not repeated.
            btnPrintALL.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Same as the family branch of btnPrint1, for row 2 with slot digit "2". Rows 3 to 7 below
    ''' follow the same steps with their own digit.
    ''' </summary>
    Private Sub btnPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint2.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam2.Text & " " & txtNaam2.Text, strFamily & "2")
        logadd(txtVoornaam2.Text & " " & txtNaam2.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam2.Text & " " & txtNaam2.Text & "|geprint!", 2)

        btnPrint2.Text = "PRINTED!"
        btnPrint2.Enabled = False
        btnPrintALL.Enabled = False

    End Sub

    Private Sub btnPrint3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint3.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam3.Text & " " & txtNaam3.Text, strFamily & "3")
        logadd(txtVoornaam3.Text & " " & txtNaam3.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam3.Text & " " & txtNaam3.Text & "|geprint!", 2)

        btnPrint3.Text = "PRINTED!"
        btnPrint3.Enabled = False
        btnPrintALL.Enabled = False

    End Sub

    Private Sub btnPrint4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint4.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam4.Text & " " & txtNaam4.Text, strFamily & "4")
        logadd(txtVoornaam4.Text & " " & txtNaam4.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam4.Text & " " & txtNaam4.Text & "|geprint!", 2)
        btnPrint4.Text = "PRINTED!"
        btnPrint4.Enabled = False
        btnPrintALL.Enabled = False


    End Sub

    Private Sub btnPrint5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint5.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam5.Text & " " & txtNaam5.Text, strFamily & "5")
        logadd(txtVoornaam5.Text & " " & txtNaam5.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam5.Text & " " & txtNaam5.Text & "|geprint!", 2)
        btnPrint5.Text = "PRINTED!"
        btnPrint5.Enabled = False
        btnPrintALL.Enabled = False

    End Sub

    Private Sub btnPrint6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint6.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam6.Text & " " & txtNaam6.Text, strFamily & "6")
        logadd(txtVoornaam6.Text & " " & txtNaam6.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam6.Text & " " & txtNaam6.Text & "|geprint!", 2)
        btnPrint6.Text = "PRINTED!"
        btnPrint6.Enabled = False
        btnPrintALL.Enabled = False

    End Sub
    Private Sub btnPrint7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint7.Click
        Dim p As New PrintBandje
        p.printBandje(txtVoornaam7.Text & " " & txtNaam7.Text, strFamily & "7")
        logadd(txtVoornaam7.Text & " " & txtNaam7.Text & " geprint!")
        l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam7.Text & " " & txtNaam7.Text & "|geprint!", 2)
        btnPrint7.Text = "PRINTED!"
        btnPrint7.Enabled = False
        btnPrintALL.Enabled = False

    End Sub

    ''' <summary>
    ''' Prints every row whose PRINT button is visible, checking Visible only. In admin mode, rows
    ''' already marked PRINTED! are therefore printed and logged again.
    ''' </summary>
    Private Sub btnPrintALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintALL.Click
        If btnPrint1.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam1.Text & " " & txtNaam1.Text, strFamily & "1")
            logadd(txtVoornaam1.Text & " " & txtNaam1.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam1.Text & " " & txtNaam1.Text & "|geprint!", 2)

            btnPrint1.Text = "PRINTED!"
            btnPrint1.Enabled = False
        End If
        If btnPrint2.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam2.Text & " " & txtNaam2.Text, strFamily & "2")
            logadd(txtVoornaam2.Text & " " & txtNaam2.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam2.Text & " " & txtNaam2.Text & "|geprint!", 2)

            btnPrint2.Text = "PRINTED!"
            btnPrint2.Enabled = False
        End If
        If btnPrint3.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam3.Text & " " & txtNaam3.Text, strFamily & "3")
            logadd(txtVoornaam3.Text & " " & txtNaam3.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam3.Text & " " & txtNaam3.Text & "|geprint!", 2)
            btnPrint3.Text = "PRINTED!"
            btnPrint3.Enabled = False
        End If
        If btnPrint4.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam4.Text & " " & txtNaam4.Text, strFamily & "4")
            logadd(txtVoornaam4.Text & " " & txtNaam4.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam4.Text & " " & txtNaam4.Text & "|geprint!", 2)
            btnPrint4.Text = "PRINTED!"
            btnPrint4.Enabled = False
        End If
        If btnPrint5.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam5.Text & " " & txtNaam5.Text, strFamily & "5")
            logadd(txtVoornaam5.Text & " " & txtNaam5.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam5.Text & " " & txtNaam5.Text & "|geprint!", 2)
            btnPrint5.Text = "PRINTED!"
            btnPrint5.Enabled = False
        End If
        If btnPrint6.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam6.Text & " " & txtNaam6.Text, strFamily & "6")
            logadd(txtVoornaam6.Text & " " & txtNaam6.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam6.Text & " " & txtNaam6.Text & "|geprint!", 2)
            btnPrint6.Text = "PRINTED!"
            btnPrint6.Enabled = False
        End If
        If btnPrint7.Visible Then
            Dim p As New PrintBandje
            p.printBandje(txtVoornaam7.Text & " " & txtNaam7.Text, strFamily & "7")
            logadd(txtVoornaam7.Text & " " & txtNaam7.Text & " geprint!")
            l.Log(Now.ToString & "=" & strFamily & "|" & txtVoornaam7.Text & " " & txtNaam7.Text & "|geprint!", 2)
            btnPrint7.Text = "PRINTED!"
            btnPrint7.Enabled = False
        End If
        ' Disabled once all rows are done, so a second click cannot repeat the batch.
        btnPrintALL.Enabled = False
    End Sub

    Private Sub EXITToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem1.Click
        Close()
    End Sub

    ''' <summary>
    ''' Resets the screen and returns focus to the scan field for the next family.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearfields()
        txtFamily.Focus()
    End Sub

    Private Sub AbonnementenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbonnementenToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Loads today's wristband log into bandjeslist and druklist. The file name is "2log" plus the
    ''' date as yyyyMMdd, looked up in the working directory.
    ''' </summary>
    Sub MakeListBandjesTODAY()
        Dim strtoday As String
        strtoday = Now.ToString("yyyyMMdd")
        ' OpenOrCreate makes a missing file empty instead of failing, so on the first lookup of a
        ' day both lists just end up empty.
        Dim log As New FileStream("2log" & strtoday & ".txt", FileMode.OpenOrCreate)
        Dim log_reader As New StreamReader(log)


        Dim current As String
        Dim Words() As String
        Dim ticket() As String
        ' Both lists are cleared first, so they always reflect only the file read last.
        druklist.Clear()
        bandjeslist.Clear()

        'list comming from abo
        Do Until log_reader.EndOfStream
            current = log_reader.ReadLine

            ' A line such as "time=7112345678|A B|geprint!" puts "7112345678|A B|geprint!" in
            ' bandjeslist and "7112345678" in druklist. Text after a second "=" is dropped.
            Words = current.Split("=")
            ticket = Words(1).Split("|")


            bandjeslist.Add(Words(1))
            druklist.Add(ticket(0))

        Loop
        ' The reader is closed before the stream it wraps.
        log_reader.Close()
        log.Close()


    End Sub

    ''' <summary>
    ''' Same as MakeListBandjesTODAY, but reads today's "1log" file, the one holding the
    ''' subscription prints.
    ''' </summary>
    Sub MakeListABOTODAY()
        Dim strtoday As String
        strtoday = Now.ToString("yyyyMMdd")
        Dim log As New FileStream("1log" & strtoday & ".txt", FileMode.OpenOrCreate)
        Dim log_reader As New StreamReader(log)


        Dim current As String
        Dim Words() As String
        Dim ticket() As String
        druklist.Clear()
        bandjeslist.Clear()

        'list comming from abo
        Do Until log_reader.EndOfStream
            current = log_reader.ReadLine

            Words = current.Split("=")
            ticket = Words(1).Split("|")


            bandjeslist.Add(Words(1))
            druklist.Add(ticket(0))

        Loop
        log_reader.Close()
        log.Close()
    End Sub
    ''' <summary>
    ''' Reads a file named "log" plus the given text, with no "1" or "2" prefix, so it does not open
    ''' the files written under the TODAY names.
    ''' </summary>
    Sub MakeListABODAY(ByVal strDatum As String)

        Dim log As New FileStream("log" & strDatum & ".txt", FileMode.OpenOrCreate)
        Dim log_reader As New StreamReader(log)


        Dim current As String
        Dim Words() As String
        Dim ticket() As String
        druklist.Clear()
        bandjeslist.Clear()

        'list comming from abo
        Do Until log_reader.EndOfStream
            current = log_reader.ReadLine

            Words = current.Split("=")
            ticket = Words(1).Split("|")


            bandjeslist.Add(Words(1))
            druklist.Add(ticket(0))

        Loop
        log_reader.Close()
        log.Close()
    End Sub

    ''' <summary>
    ''' Same as MakeListBandjesTODAY for a chosen day. strDatum must be in the yyyyMMdd form to name
    ''' the same "2log" file.
    ''' </summary>
    Sub MakeListBandjesDAY(ByVal strDatum As String)

        Dim log As New FileStream("2log" & strDatum & ".txt", FileMode.OpenOrCreate)
        Dim log_reader As New StreamReader(log)


        Dim current As String
        Dim Words() As String
        Dim ticket() As String
        druklist.Clear()
        bandjeslist.Clear()

        'list comming from abo
        Do Until log_reader.EndOfStream
            current = log_reader.ReadLine

            Words = current.Split("=")
            ticket = Words(1).Split("|")


            bandjeslist.Add(Words(1))
            druklist.Add(ticket(0))

        Loop
        log_reader.Close()
        log.Close()
    End Sub


    ''' <summary>
    ''' Writes today's totals to txtLog. Subscription mode counts lines in today's subscription log,
    ''' and wristband mode splits today's wristband count into hand-made and family prints.
    ''' </summary>
    Private Sub StatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatsToolStripMenuItem.Click
        If blnAbo Then
            MakeListABOTODAY()
            logadd(bandjeslist.Count.ToString & " abonnementen afgedrukt vandaag.")
        Else
            Dim count As Integer
            MakeListBandjesTODAY()
            ' A druklist entry holds "terplaatse" only for wristbands printed in hand-entry mode;
            ' all others hold a family code.
            count = druklist.Where(Function(o) o.Contains("terplaatse")).Count
            ' Added in reverse because logadd prepends. With 10 lines of which 3 are hand-made,
            ' txtLog reads top-down "10 bandjes…", then "waarvan 3…", then "en 7…".
            logadd("en " & (bandjeslist.Count - count).ToString & " vanuit een abonnement.")
            logadd("waarvan " & count.ToString & " terplaatse aangemaakt")
            logadd(bandjeslist.Count.ToString & " bandjes afgedrukt vandaag.")

        End If
    End Sub

    ''' <summary>
    ''' Opens the same admin address as SearchABOToolStripMenuItem_Click, from the other mode's
    ''' menu.
    ''' </summary>
    Private Sub SearchAboToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchAboToolStripMenuItem1.Click
        Dim url As String
        url = "http://admin.zetes.be/"
        System.Diagnostics.Process.Start(url)
    End Sub


End Class
