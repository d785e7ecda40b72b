Imports System.IO

Namespace Enigma
Public Class frmEnigma
    ''' <summary>
    ''' Text built by pbPrint_Click and paged out by pdoc_PrintPage. It must be complete before
    ''' PrintDocument1.Print is called, because the page handler reads it directly.
    ''' </summary>
    Dim sDruckText As String = ""
    ''' <summary>
    ''' Clipboard-clearing timer. Its Tick handler is attached once in the Load handler with an
    ''' interval of 50000 ms (50 s), which matches the balloon text shown on copy.
    ''' </summary>
    Dim Timer1 As New Timer
    ''' <summary>
    ''' Indices of the grid cell that PwdClippbord_Copy copies. They are set by a left click and by
    ''' a right mouse-up; a value of -1 comes from clicking a header.
    ''' </summary>
    Dim nRowIndex As Integer = 0
    Dim nColIndex As Integer = 0
    ''' <summary>
    ''' Tray icon used for the copy balloon. The previous icon is disposed before a new one is
    ''' created, and again when the form closes.
    ''' </summary>
    Dim ntfy As NotifyIcon

    ''' <summary>
    ''' Startup runs in a fixed order: create the key file if it is missing (and then quit), read
    ''' the master password and the three factors, ask for the password up to three times, then fill
    ''' the grid and restore the window geometry. Each failure or cancel on this path ends the
    ''' process with End.
    ''' </summary>
    Private Sub frmEnigma_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim loops As Integer
        Dim dlg As frmPwdEingeben
        Dim dlgStartPwd As frmStartPwdCreate


        ' First run, when no key file exists yet. After the dialog, End runs whether creation
        ' succeeded, failed or was cancelled, so the user has to restart to log in.
        If System.IO.File.Exists(sSchlDirectory & sSchlDatei) = False Then
            dlgStartPwd = New frmStartPwdCreate
            dlgStartPwd.Tag = "Master Kennwort neu"
            If dlgStartPwd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                bError = False
                SchlDatei_Create(dlgStartPwd.dfPwdStart.Text, _
                                 dlgStartPwd.dfFaktor1.Text, _
                                 dlgStartPwd.dfFaktor2.Text, _
                                 dlgStartPwd.dfFaktor3.Text)
                If bError = False Then
                    MsgBox("Die Datei Enigma.txt mit Ihrem persönlichem Master Kennwort wurde erfolgreich angelegt im Order" & vbCrLf & _
                           sSchlDirectory & vbCrLf & vbCrLf & _
                           "Starten Sie das Programm neu. Sie werden dann nach diesem Kennwort gefragt.", _
                           MsgBoxStyle.Information, _
                          "Enigma - Information")
                End If

            End If
            End
        End If

        ' bError is shared state that the called routines set on failure, so it is reset before
        ' each operation that is checked afterwards.
        bError = False

        StartPwd_Read()

        ' Without the master password and the three factors no entry can be decoded, so the
        ' program stops here.
        If bError = True Then End

        loops = 0
        dlg = New frmPwdEingeben

        ' The same dialog instance is shown again on each retry. An OK with bError set counts as a
        ' failed attempt. loops reaches 4 on the fourth pass and End runs, so three attempts are
        ' allowed; Cancel ends the program at once.
        Do
            loops += 1
            If loops > 3 Then End

            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If bError = True Then Continue Do
                dlg.Dispose()
            Else
                End
            End If

            Exit Do
        Loop

        ' The grid is filled only after login, because decoding the entries uses nFaktor1..3,
        ' which StartPwd_Read sets.
        dgvKlarText_Fill()
        frmEnigmaFensterWerte_Festlegen()

        ' The handler is attached only here; PwdClippbord_Copy starts the timer.
        AddHandler Timer1.Tick, AddressOf Clipboard_Clear
        Timer1.Interval = 50000

        dfAppSearch.Focus()

    End Sub

    ''' <summary>
    ''' Each keystroke rereads and decodes the whole key file and then applies the search filter
    ''' again.
    ''' </summary>
    Private Sub dfAppSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dfAppSearch.TextChanged
        dgvKlarText_Fill()
    End Sub

    Private Sub pbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCopy.Click
        PwdClippbord_Copy()
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text table of all DataSet entries, sorted by App, into sDruckText, then
    ''' prints it through PrintDocument1. Its PrintPage handler splits the text into pages.
    ''' </summary>
    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        Dim rowMain As DataRow
        Dim dsRows() As DataRow
        Dim sApp As String = ""
        Dim sWeb As String = ""
        Dim sPwd As String = ""
        Dim sUser As String = ""
        Dim sMail As String = ""
        Dim sSonstiges As String = ""
        Dim sLine As String = ""
        ' Each column is 28 characters wide, and Website gets 28 + 15 = 43. Values are padded with
        ' spaces but not cut, so a longer value pushes the following columns to the right.
        Dim nLenStandardText As Short = 28
        Dim nCount As Integer

        ' The separator line is 28 * 6 = 168 dashes long.
        Do While Len(sLine) < nLenStandardText * 6
            sLine = sLine & "-"
        Loop

        'apptitle
        sApp = "App"
        Do While Len(sApp) < nLenStandardText
            sApp = sApp & " "
        Loop

        'Web
        sWeb = "Website"
        Do While Len(sWeb) < nLenStandardText + 15
            sWeb = sWeb & " "
        Loop

        'User
        sUser = "User"
        Do While Len(sUser) < nLenStandardText
            sUser = sUser & " "
        Loop

        'Pwd
        sPwd = "Kennwort"
        Do While Len(sPwd) < nLenStandardText
            sPwd = sPwd & " "
        Loop

        'Mail
        sMail = "Mail"
        Do While Len(sMail) < nLenStandardText
            sMail = sMail & " "
        Loop

        'Sonstiges
        sSonstiges = "Sonstiges"
        Do While Len(sSonstiges) < nLenStandardText
            sSonstiges = sSonstiges & " "
        Loop

        sDruckText = sApp & sWeb & sUser & sPwd & sMail & sSonstiges & vbCrLf
        sDruckText = sDruckText & sLine & vbCrLf
        ' The rows come from the DataSet, not the grid, so the search filter does not limit the
        ' printout. The Pwd column is printed even while it is hidden in the grid.
        dsRows = dsEnigma.Tables("Daten").Select("", "App")
        For nCount = 0 To dsRows.Length - 1
            rowMain = dsRows(nCount)

            'apptitle
            sApp = rowMain("App").ToString
            Do While Len(sApp) < nLenStandardText
                sApp = sApp & " "
            Loop

            'Web
            sWeb = rowMain("Web").ToString
            Do While Len(sWeb) < nLenStandardText + 15
                sWeb = sWeb & " "
            Loop

            'User
            sUser = rowMain("User").ToString
            Do While Len(sUser) < nLenStandardText
                sUser = sUser & " "
            Loop

            'Pwd
            sPwd = rowMain("Pwd").ToString
            Do While Len(sPwd) < nLenStandardText
                sPwd = sPwd & " "
            Loop

            'Mail
            sMail = rowMain("Mail").ToString
            Do While Len(sMail) < nLenStandardText
                sMail = sMail & " "
            Loop

            'Sonstiges
            sSonstiges = rowMain("Sonst").ToString
            Do While Len(sSonstiges) < nLenStandardText
                sSonstiges = sSonstiges & " "
            Loop

            sDruckText = sDruckText & sApp
            sDruckText = sDruckText & sWeb
            sDruckText = sDruckText & sUser
            sDruckText = sDruckText & sPwd
            sDruckText = sDruckText & sMail
            sDruckText = sDruckText & sSonstiges
            ' Every entry is followed by a separator line.
            sDruckText = sDruckText & vbCrLf & sLine & vbCrLf

        Next
        With PrintDialog1
            .Document = PrintDocument1
            .PrintToFile = False
            .AllowCurrentPage = True
            .ShowNetwork = True

            ' Printing starts only if the user confirms the dialog; PrintPage then runs once per
            ' page.
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If

        End With

    End Sub


    ''' <summary>
    ''' Runs once per printed page. iNextChar is Static, so it keeps the offset into sDruckText
    ''' across page calls. It is reset to 0 after the last page so the next print job starts from
    ''' the beginning.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Static iNextChar As Integer
        Dim iPos, iLineCount, iPrintCount As Integer
        Dim nTemp As Integer
        Dim rectPrintingArea As RectangleF
        Dim sngLeft As Single
        Dim sngTop As Single
        Dim sngWidth As Single
        Dim sngHeight As Single
        Dim pthReportBody As System.Drawing.Font
        Dim pgSettings As Drawing.Printing.PageSettings
        Dim iPrintAreaHeight As Integer
        Dim iPrintAreaWidth As Integer
        Dim iLeftMargin As Integer
        Dim iTopMargin As Integer
        Dim margins As Drawing.Printing.Margins
        Dim sf As StringFormat

        'Printfont definieren
        pthReportBody = New System.Drawing.Font("Consolas", 7)
        pgSettings = PrintDocument1.DefaultPageSettings
        margins = pgSettings.Margins
        ' The printable area is the paper size minus the margins, in the hundredths of an inch
        ' that PaperSize and Margins report.
        iPrintAreaHeight = pgSettings.PaperSize.Height - margins.Top - margins.Bottom
        iPrintAreaWidth = pgSettings.PaperSize.Width - margins.Left - margins.Right
        iLeftMargin = margins.Left
        iTopMargin = margins.Top
        'Printbereich festlegen
        If PrintDocument1.DefaultPageSettings.Landscape Then
            nTemp = iPrintAreaHeight
            iPrintAreaHeight = iPrintAreaWidth
            iPrintAreaWidth = nTemp
        End If
        iLineCount = iPrintAreaHeight / pthReportBody.Height
        sngLeft = iLeftMargin
        sngTop = iTopMargin
        sngWidth = iPrintAreaWidth
        sngHeight = iPrintAreaHeight
        rectPrintingArea = New RectangleF(sngLeft, sngTop, sngWidth, sngHeight)

        ' LineLimit lays out only whole lines, so the character count from MeasureString matches
        ' what DrawString actually shows.
        sf = New StringFormat(StringFormatFlags.LineLimit)
        ' Measures the text still to print (Mid is 1-based, hence the +1) and returns in
        ' iPrintCount how many characters fit on this page.
        e.Graphics.MeasureString(Mid(sDruckText, iNextChar + 1), pthReportBody, New SizeF(iPrintAreaWidth, iPrintAreaHeight), sf, iPrintCount, iPos)

        e.Graphics.DrawString(Mid(sDruckText, iNextChar + 1), pthReportBody, Brushes.Black, rectPrintingArea, sf)
        'Weiter mit dem neuen Text
        iNextChar += iPrintCount

        If iNextChar < sDruckText.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            iNextChar = 0
        End If
        pthReportBody.Dispose()
    End Sub

    ''' <summary>
    ''' Exports the rows currently shown in the grid, so the search filter applies, to a new Excel
    ''' workbook through COM interop. It formats the sheet for landscape printing and leaves Excel
    ''' open for the user.
    ''' </summary>
    Private Sub pbExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExcelExport.Click
        'http://support.microsoft.com/kb/306022/de
        Dim rowMain As DataGridViewRow
        Dim xlWB As Microsoft.Office.Interop.Excel.Workbook
        Dim nLenApp As Integer = 0
        Dim nLenSonst As Integer = 0
        Dim nLineCounter As Short
        Dim sApp As String = ""
        Dim sSonst As String = ""
        Dim xlApp = Nothing


        ' Every error, including two raised by hand, jumps to the handler at the end. Err.Number
        ' -2 means the grid has no rows, and 0 means Excel could not be created.
        On Error GoTo Err_pbExcelExport_Click
        '
        'prüfen, ob ein Wert in der DataGridView liegt
        '
        If dgvKlarText.Rows.Count <= 0 Then Err.Number = -2 : GoTo Err_pbExcelExport_Click

        Cursor.Current = Cursors.WaitCursor
        ' DoEvents lets the status label repaint before the slow Excel start.
        ToolStripStatusLabel2.Text = "Starting Excel ..." : Application.DoEvents()

        xlApp = New Microsoft.Office.Interop.Excel.Application()
        '
        'prüfen, ob Excel installiert ist
        '
        If xlApp Is Nothing Then Err.Number = 0 : GoTo Err_pbExcelExport_Click
        ' Row 1 holds the headers, so data starts at row 2.
        nLineCounter = 1
        xlWB = xlApp.Workbooks.Add
        With xlWB.Worksheets
            With .Item(1)
                .Range("A1").Value = "Applikation"
                .Range("B1").Value = "Website"
                .Range("C1").Value = "Benutzer"
                .Range("D1").Value = "Mail"
                .Range("E1").Value = "Kennwort"
                .Range("F1").Value = "Sonstiges"

                ' The grid columns are ordered App, Web, User, Mail, Pwd, Sonst, as built by
                ' dgvKlarText_Fill, and sheet columns A to F follow that order.
                For Each rowMain In dgvKlarText.Rows

                    nLineCounter = nLineCounter + 1

                    '
                    'App
                    '
                    .Cells(nLineCounter, 1).Value = dgvKlarText.Item(0, rowMain.Index).Value

                    '
                    'Website
                    '
                    sApp = dgvKlarText.Item(1, rowMain.Index).Value.ToString ' Wert In sApp zuweisen Zwischenablage
                    ' The website is split into 21-character lines with line feeds to fit column B
                    ' (width 22). Case > 41 must come before > 21 because Select Case takes the
                    ' first match. Example: 50 characters give 0–20, 21–41 and 42–49; 30
                    ' characters give 21 and then 9.
                    nLenApp = Len(dgvKlarText.Item(1, rowMain.Index).Value)    ' Länge des Wertes feststellen
                    Select Case nLenApp
                        Case Is <= 21

                            .Cells(nLineCounter, 2).Value = sApp

                        Case Is > 41
                            .Cells(nLineCounter, 2).Value = sApp.Substring(0, 21) & vbLf & sApp.Substring(21, 21) & vbLf & sApp.Substring(42)

                        Case Is > 21
                            .Cells(nLineCounter, 2).Value = sApp.Substring(0, 21) & vbLf & sApp.Substring(21)

                    End Select
                    '
                    'User
                    '
                    .Cells(nLineCounter, 3).Value = dgvKlarText.Item(2, rowMain.Index).Value

                    '
                    'Mail
                    '
                    .Cells(nLineCounter, 4).Value = dgvKlarText.Item(3, rowMain.Index).Value

                    '
                    'Kennwort
                    '
                    .Cells(nLineCounter, 5).Value = dgvKlarText.Item(4, rowMain.Index).Value

                    '
                    'Sonstiges
                    '
                    sSonst = dgvKlarText.Item(5, rowMain.Index).Value.ToString
                    ' Sonstiges is split the same way into 19-character pieces for column F (width
                    ' 20.86), with the cases ordered from longest down. Example: 45 characters
                    ' give 19, 19 and 7; 70 characters give 19, 19, 19 and 13.
                    nLenSonst = Len(dgvKlarText.Item(5, rowMain.Index).Value)
                    Select Case nLenSonst
                        Case Is <= 19
                            .Cells(nLineCounter, 6).Value = sSonst


                        Case Is > 59
                            .Cells(nLineCounter, 6).Value = sSonst.Substring(0, 19) & vbLf & sSonst.Substring(19, 19) & vbLf & sSonst.Substring(38, 19) & vbLf & sSonst.Substring(57)


                        Case Is > 39
                            .Cells(nLineCounter, 6).Value = sSonst.Substring(0, 19) & vbLf & sSonst.Substring(19, 19) & vbLf & sSonst.Substring(38)

                        Case Is > 19
                            .Cells(nLineCounter, 6).Value = sSonst.Substring(0, 19) & vbLf & sSonst.Substring(19)
                    End Select

                    ' Draws a dotted bottom border under each data row.
                    .Range("A" & CStr(nLineCounter) & ":F" & CStr(nLineCounter)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDot

                Next

                .Range("A1:F1").Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlDot
                .Range("A1:F1").Font.Bold = True
                .Columns("A:F").Font.Name = "Arial"
                .Columns("A:F").Font.Size = 10
                ' AutoFit runs first, then columns B and F get fixed widths that match the line
                ' wrapping above.
                .Columns("A:F").EntireColumn.AutoFit()
                .Columns("B:B").ColumnWidth = 22
                .Columns("F:F").ColumnWidth = 20.86
                .Columns("A:F").HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignLeft
                .Columns("A:F").VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter

                'Print - Setup
                .PageSetup.PrintTitleRows = "$1:$1"
                .PageSetup.CenterHeader = "Enigma overview from : " & Now()
                .PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
                .PageSetup.CenterFooter = "Seite: &S"

                'Left
                .PageSetup.LeftMargin = xlApp.InchesToPoints(0.25)
                'Right
                .PageSetup.RightMargin = xlApp.InchesToPoints(0.15)
                'Top
                .PageSetup.TopMargin = xlApp.InchesToPoints(0.75)
                'Bottom
                .PageSetup.BottomMargin = xlApp.InchesToPoints(0.75)
                'Header
                .PageSetup.HeaderMargin = xlApp.InchesToPoints(0.3)
                'Footer
                .PageSetup.FooterMargin = xlApp.InchesToPoints(0.3)
                'PrintZoom
                .PageSetup.FitToPagesWide = 1

                ToolStripStatusLabel2.Text = ""
                Cursor.Current = Cursors.Default


                ' Excel stays open and visible. This code does not save the workbook, so the user
                ' decides what to do with it.
                xlApp.Visible = True

            End With
        End With
        Exit Sub

Err_pbExcelExport_Click:

        ' -2 and 0 are the codes set by hand above; any other number comes from a runtime or COM
        ' error.
        Select Case Err.Number

            Case -2
                MsgBox("Keine Daten vorhanden", MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "Sub pbExcelExport_Click Error " & Err.Number)
            Case 0
                MsgBox("Excel konnte nicht gestartet werden", MsgBoxStyle.Question, "Sub pbExcelExport_Click Error " & Err.Number)
            Case Else
                MsgBox(Err.Description, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "Sub pbExcelExport_Click Error " & Err.Number)

        End Select

        ' If Excel was already started, it is handed to the user visibly rather than left running
        ' as a hidden instance.
        If Not xlApp Is Nothing Then
            xlApp.UserControl = False
            xlApp.Visible = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles only the visibility of the Pwd grid column and swaps its icon and tooltip. Copying,
    ''' printing and export still include the passwords.
    ''' </summary>
    Private Sub pbPwdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPwdShow.Click

        If colPwd.Visible = False Then
            colPwd.Visible = True
            pbPwdShow.Image = My.Resources.hide
            ToolTip1.SetToolTip(pbPwdShow, "Kennwörter verbergen")
        Else
            colPwd.Visible = False
            pbPwdShow.Image = My.Resources.show
            ToolTip1.SetToolTip(pbPwdShow, "Kennwörter anzeigen")
        End If

    End Sub

    ''' <summary>
    ''' Changes only the master password. The factors stay the same, and the file is rewritten with
    ''' the current DataSet entries through SchlDatei_Del_Write.
    ''' </summary>
    Private Sub pbMasterKennwortChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMasterKennwortChange.Click
        Dim dlgStartPwd As frmStartPwdCreate

        dlgStartPwd = New frmStartPwdCreate
        dlgStartPwd.Tag = "Master Kennwort ändern"
        If dlgStartPwd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            bError = False
            ' sStartPwd must be set before the rewrite, because SchlDatei_Del_Write writes it as
            ' the first line.
            sStartPwd = dlgStartPwd.dfPwdStart.Text
            SchlDatei_Del_Write()
            If bError = False Then
                MsgBox("Ihrem persönliches Master Kennwort wurde erfolgreich geändert.", _
                       MsgBoxStyle.Information, _
                       "Enigma - Information")
            End If

        End If
    End Sub

    Private Sub pbAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAendern.Click

        ' The current row's cells are passed in grid column order, which matches Eintrag_Aendern's
        ' parameter order (Mail before Pwd). A current row is required; dgvKlarText_Fill disables
        ' this button when the grid is empty.
        Eintrag_Aendern(dgvKlarText.CurrentRow.Cells(0).Value.ToString,
                        dgvKlarText.CurrentRow.Cells(1).Value.ToString,
                        dgvKlarText.CurrentRow.Cells(2).Value.ToString,
                        dgvKlarText.CurrentRow.Cells(3).Value.ToString,
                        dgvKlarText.CurrentRow.Cells(4).Value.ToString,
                        dgvKlarText.CurrentRow.Cells(5).Value.ToString)
    End Sub


    ''' <summary>
    ''' Adds an entry. On success the grid is refilled from the file and the new row is selected by
    ''' its App name.
    ''' </summary>
    Private Sub pbVerschluesseln_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbVerschluesseln.Click
        Dim sAppString As String = ""
        Eintrag_Neu(sAppString)

        If sAppString <> "" Then
            dgvKlarText_Fill()
            dgvKlarText_SucheMarkiere(sAppString)
        End If


    End Sub

    Private Sub pbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInfo.Click
        Dim dlg As New frmInfo
        dlg.Show()
    End Sub

    Private Sub pbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExit.Click
        Close()
    End Sub

    '
    'Eintrag mit Maus links markieren
    'Funktion löscht die Daten
    ' 
    Private Sub pbLoeschen_Click(sender As System.Object, e As System.EventArgs) Handles pbLoeschen.Click
        ' Deletes the entry of the first selected row after confirmation. When no row is selected,
        ' the loop ends without acting and the hint at the bottom is shown.
        Dim rowMain As DataGridViewRow

        For Each rowMain In dgvKlarText.Rows
            If rowMain.Selected = True Then
                If MsgBox("Der Eintrag " & rowMain.Cells("colApp").Value.ToString & " wird unwiderruflich gelöscht!", _
                          MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, _
                          " Enigma - Löschen bestätigen") <> MsgBoxResult.Ok Then Exit Sub

                ' Removes every DataSet row with the same App name, not just the row shown. Single
                ' quotes are doubled so the filter expression stays valid.
                Dim dsRows() As DataRow = dsEnigma.Tables(0).Select("App='" & rowMain.Cells("colApp").Value.ToString.Replace("'", "''") & "'")
                For nCount = 0 To dsRows.Length - 1
                    Dim rowChange As DataRow = dsRows(nCount)
                    rowChange.Delete()
                Next
                ' AcceptChanges removes the deleted rows from the table before the file is
                ' rewritten from it.
                dsEnigma.AcceptChanges()

                ' The change is written to the file, then the grid is rebuilt from that file.
                SchlDatei_Del_Write()
                dgvKlarText_Fill()
                Exit Sub
            End If
        Next

        MsgBox("Bitte die ganze Zeile auswählen!", MsgBoxStyle.Information, "Enigma - Information")

    End Sub

    ''' <summary>
    ''' A right click makes the cell under the pointer current, so the context menu copy acts on
    ''' that cell. Clicks on a header (index -1) only update the stored indices.
    ''' </summary>
    Private Sub dgvKlarText_CellMouseUp(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvKlarText.CellMouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Debug.WriteLine("dgvKlarText_CellMouseUp")
            nColIndex = e.ColumnIndex
            nRowIndex = e.RowIndex
            If nRowIndex >= 0 And nColIndex >= 0 Then
                dgvKlarText.CurrentCell = dgvKlarText.Rows(nRowIndex).Cells(nColIndex)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any left click on a cell copies that cell's value, whatever the column.
    ''' </summary>
    Private Sub dgvKlarText_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKlarText.CellClick
        nRowIndex = e.RowIndex
        nColIndex = e.ColumnIndex
        PwdClippbord_Copy()
    End Sub


    Private Sub ContextMenuStrip1_Click(sender As Object, e As System.EventArgs) Handles ContextMenuStrip1.Click
        PwdClippbord_Copy()
    End Sub


    ''' <summary>
    ''' Writes the first-run key file: four lines holding the master password and three factor
    ''' strings, each passed through Wert_Verschluesseln with nFaktor00..03. StartPwd_Read reads
    ''' them back in the same order.
    ''' </summary>
    Private Sub SchlDatei_Create(sPwdMain As String, _
                                 sFaktor1 As String, _
                                 sFaktor2 As String, _
                                 sFaktor3 As String)
        Dim nFile As Integer

        nFile = FreeFile()

        Try
            ' CreateDirectory does not fail when the directory already exists. Append mode creates
            ' the file if it is missing.
            Directory.CreateDirectory(sSchlDirectory)
            FileOpen(nFile, sSchlDirectory & sSchlDatei, OpenMode.Append)
            PrintLine(nFile, Wert_Verschluesseln(sPwdMain, nFaktor00))
            PrintLine(nFile, Wert_Verschluesseln(sFaktor1, nFaktor01))
            PrintLine(nFile, Wert_Verschluesseln(sFaktor2, nFaktor02))
            PrintLine(nFile, Wert_Verschluesseln(sFaktor3, nFaktor03))
            FileClose(nFile)

        Catch ex As Exception
            ' The file is closed on the error path too. bError tells the Load handler not to show
            ' the success message.
            FileClose(nFile)
            MessageBox.Show(ex.Message, "Sub: SchlDatei_Create / ErrorNr: " & Err.Number & " / ErrorSource: " & ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bError = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies the cell at nRowIndex/nColIndex to the clipboard, shows a tray balloon, and starts
    ''' the timer whose tick clears the clipboard after 50 s.
    ''' </summary>
    Private Sub PwdClippbord_Copy()
        Dim cellMain As DataGridViewCell
        Debug.WriteLine("dgvKlarText_CellClick")

        ' -1 comes from a click on the header row or the header column.
        If nRowIndex = -1 Then Exit Sub
        If nColIndex = -1 Then Exit Sub

        cellMain = dgvKlarText.Rows(nRowIndex).Cells(nColIndex)

        ' Empty cells, and Nothing, which VB compares equal to "", copy nothing and do not start
        ' the timer.
        If cellMain.Value = "" Then Exit Sub

        Clipboard.SetText(cellMain.Value.ToString)

        ' Only one tray icon exists at a time.
        If Not ntfy Is Nothing Then ntfy.Dispose()
        ntfy = New NotifyIcon()
        ntfy.Icon = SystemIcons.Information
        ntfy.Visible = True
        ntfy.ShowBalloonTip(5000, cellMain.Value.ToString, "ist für 50 Sek. in der Zwischenablage", ToolTipIcon.Info)


        ' Timer1 (50000 ms) ticks into Clipboard_Clear, which stops it again.
        Timer1.Enabled = True
        Timer1.Start()


    End Sub

    ''' <summary>
    ''' Reads the four header lines of the key file. sStartPwd and nFaktor1..3 are then used to
    ''' decode every entry. Commas are replaced by periods because Val, used in Wert_Entschluesseln,
    ''' only accepts a period as the decimal separator. Errors set bError, which makes the Load
    ''' handler end.
    ''' </summary>
    Private Sub StartPwd_Read()
        Dim nFile As Integer
        Dim sWert As String

        nFile = FreeFile()
        Try
            FileOpen(nFile, sSchlDirectory & sSchlDatei, OpenMode.Input)
            sWert = LineInput(nFile)
            sWert = sWert.Replace(",", ".")
            sStartPwd = Wert_Entschluesseln(sWert, nFaktor00)

            sWert = LineInput(nFile)
            sWert = sWert.Replace(",", ".")
            ' CDbl turns the decoded text into a factor. Non-numeric text throws, which lands in
            ' the Catch block and sets bError.
            nFaktor1 = CDbl(Wert_Entschluesseln(sWert, nFaktor01))

            sWert = LineInput(nFile)
            sWert = sWert.Replace(",", ".")
            nFaktor2 = CDbl(Wert_Entschluesseln(sWert, nFaktor02))

            sWert = LineInput(nFile)
            sWert = sWert.Replace(",", ".")
            nFaktor3 = CDbl(Wert_Entschluesseln(sWert, nFaktor03))


            FileClose(nFile)

        Catch ex As Exception
            FileClose(nFile)
            MessageBox.Show(ex.Message, "Sub: StartPwd_Read / ErrorNr: " & Err.Number & " / ErrorSource: " & ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bError = True
        End Try
    End Sub

    ''' <summary>
    ''' Appends one new entry, six lines long, to the end of the key file. sAppString receives the
    ''' plain App name on success and stays "" on cancel or error.
    ''' </summary>
    Private Sub Eintrag_Neu(ByRef sAppString As String)
        Dim nFile As Integer
        Dim dlg As frmVerschluesseln
        Dim sApp As String
        Dim sWeb As String
        Dim sUser As String
        Dim sMail As String
        Dim sSonst As String
        Dim sPwd As String

        sAppString = ""
        nFile = FreeFile()
        dlg = New frmVerschluesseln
        dlg.Tag = "new"
        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            sApp = "" : sWeb = "" : sUser = "" : sPwd = "" : sMail = "" : sSonst = ""
            On Error GoTo Err_Eintrag_Neu
            sApp = dlg.dfApp.Text
            sWeb = dlg.dfWeb.Text
            sUser = dlg.dfUser.Text
            sMail = dlg.dfMail.Text
            sSonst = dlg.dfSonstiges.Text
            sPwd = dlg.dfPwd.Text

            ' Empty optional fields are stored as the placeholder "leer", which dgvKlarText_Fill
            ' maps back to "". App is not substituted. A field typed literally as "leer" also
            ' reads back as empty.
            If sWeb = "" Then sWeb = "leer"
            If sUser = "" Then sUser = "leer"
            If sPwd = "" Then sPwd = "leer"
            If sMail = "" Then sMail = "leer"
            If sSonst = "" Then sSonst = "leer"

            FileOpen(nFile, sSchlDirectory & sSchlDatei, OpenMode.Append)
            ' The factor per field must match dgvKlarText_Fill and SchlDatei_Del_Write: App and
            ' Sonst use nFaktor1, Web, User and Mail use nFaktor2, and Pwd uses nFaktor3. The line
            ' order App, Web, User, Pwd, Mail, Sonst must match as well.
            sApp = Wert_Verschluesseln(sApp, nFaktor1)
            sWeb = Wert_Verschluesseln(sWeb, nFaktor2)
            sUser = Wert_Verschluesseln(sUser, nFaktor2)
            sPwd = Wert_Verschluesseln(sPwd, nFaktor3)
            sMail = Wert_Verschluesseln(sMail, nFaktor2)
            sSonst = Wert_Verschluesseln(sSonst, nFaktor1)
            PrintLine(nFile, sApp)
            PrintLine(nFile, sWeb)
            PrintLine(nFile, sUser)
            PrintLine(nFile, sPwd)
            PrintLine(nFile, sMail)
            PrintLine(nFile, sSonst)
            FileClose(nFile)
            ' Returns the unencoded name, which the caller uses to select the row after the
            ' refill.
            sAppString = dlg.dfApp.Text
        End If
        Exit Sub

Err_Eintrag_Neu:
        ' The error path closes the file handle opened above.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "Sub Eintrag_Neu")
        FileClose(nFile)
    End Sub

    '
    'Diese Funktion markiert die Zeile in der DataGridView
    '
    Private Sub dgvKlarText_SucheMarkiere(ByVal sSuchWert As String)
        ' Selects the first row whose first column exactly equals sSuchWert. A match past index 20
        ' is scrolled so it appears five rows below the top; for example, n = 30 shows row 25
        ' first.
        Dim n As Integer

        ' Errors, such as a null cell value, are swallowed, and nothing is selected then.
        Try
            For n = 0 To dgvKlarText.Rows.Count - 1
                If dgvKlarText.Rows(n).Cells(0).Value.ToString = sSuchWert Then
                    dgvKlarText.Rows(n).Selected = True
                    dgvKlarText.CurrentCell = dgvKlarText.Item(0, n)
                    If n > 20 Then
                        dgvKlarText.FirstDisplayedScrollingRowIndex = n - 5
                    End If
                    Exit Sub
                End If
            Next n
        Catch ex As Exception

        End Try
    End Sub

    '
    'Änderung der Einträge
    '
    Private Sub Eintrag_Aendern(ByVal sApp As String, _
                                ByVal sWeb As String, _
                                ByVal sUser As String, _
                                ByVal sMail As String, _
                                ByVal sPwd As String, _
                                ByVal sSonst As String)

        ' Edits an entry. The dialog is prefilled, and Tag carries the old App name. On OK the old
        ' rows are replaced, the file is rewritten, the grid is reloaded and the edited entry is
        ' selected.
        Dim dlg As frmVerschluesseln = New frmVerschluesseln

        dlg.dfApp.Text = sApp
        dlg.dfWeb.Text = sWeb
        dlg.dfUser.Text = sUser
        dlg.dfMail.Text = sMail
        dlg.dfPwd.Text = sPwd
        dlg.dfSonstiges.Text = sSonst
        dlg.Tag = sApp

        If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Rows are removed by the old name before the new row is added, so renaming works. All
            ' rows sharing the old name are removed.
            Dim dsRows() As DataRow = dsEnigma.Tables(0).Select("App='" & sApp.Replace("'", "''") & "'")
            For nCount = 0 To dsRows.Length - 1
                Dim rowChange As DataRow = dsRows(nCount)
                rowChange.Delete()
            Next
            dsEnigma.AcceptChanges()

            ' The new row takes the dialog values as plain text; SchlDatei_Del_Write substitutes
            ' "leer" for empty values when writing.
            Dim row As DataRow = dsEnigma.Tables("Daten").NewRow()
            row("App") = dlg.dfApp.Text
            row("Web") = dlg.dfWeb.Text
            row("User") = dlg.dfUser.Text
            row("Pwd") = dlg.dfPwd.Text
            row("Mail") = dlg.dfMail.Text
            row("Sonst") = dlg.dfSonstiges.Text
            dsEnigma.Tables("Daten").Rows.Add(row)
            dsEnigma.AcceptChanges()

            SchlDatei_Del_Write()
            dgvKlarText_Fill()
            dgvKlarText_SucheMarkiere(dlg.dfApp.Text)
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the whole key file from the DataSet: backup copy, delete, the header (master
    ''' password and three factors encoded with nFaktor00..03), then all entries sorted by App. If
    ''' writing fails after the original was deleted, the backup is copied back.
    ''' </summary>
    Private Sub SchlDatei_Del_Write()
        Dim nFile As Integer
        Dim sApp As String = ""
        Dim sWeb As String = ""
        Dim sUser As String = ""
        Dim sPwd As String = ""
        Dim sMail As String = ""
        Dim sSonst As String = ""

        Try
            Dim rowMain As DataRow
            Dim dsRows() As DataRow

            ' An old backup is removed first, because File.Copy without overwrite throws when the
            ' target exists.
            If File.Exists(sSchlDirectory & "EnigmaSich.txt") = True Then
                File.Delete(sSchlDirectory & "EnigmaSich.txt")
            End If
            'Sicherungskopie anlegen
            File.Copy((sSchlDirectory & sSchlDatei), sSchlDirectory & "EnigmaSich.txt")
            'Originalfile löschen
            File.Delete(sSchlDirectory & sSchlDatei)
            'Originalfile neu anlegen
            nFile = FreeFile()
            FileOpen(nFile, sSchlDirectory & sSchlDatei, OpenMode.Append)
            PrintLine(nFile, Wert_Verschluesseln(sStartPwd, nFaktor00))
            ' The factors are written as text via CStr; StartPwd_Read turns them back into numbers
            ' with CDbl.
            PrintLine(nFile, Wert_Verschluesseln(CStr(nFaktor1), nFaktor01))
            PrintLine(nFile, Wert_Verschluesseln(CStr(nFaktor2), nFaktor02))
            PrintLine(nFile, Wert_Verschluesseln(CStr(nFaktor3), nFaktor03))

            '
            'sortierte Liste erstellen
            '
            dsRows = dsEnigma.Tables(0).Select("", "App")
            For nCount = 0 To dsRows.Length - 1
                rowMain = dsRows(nCount)

                sApp = rowMain("App").ToString
                sWeb = rowMain("Web").ToString
                sUser = rowMain("User").ToString
                sPwd = rowMain("Pwd").ToString
                sMail = rowMain("Mail").ToString
                sSonst = rowMain("Sonst").ToString


                ' Same placeholder and factor rules as Eintrag_Neu, so dgvKlarText_Fill can read
                ' the file back.
                If sUser = "" Then sUser = "leer"
                If sWeb = "" Then sWeb = "leer"
                If sPwd = "" Then sPwd = "leer"
                If sMail = "" Then sMail = "leer"
                If sSonst = "" Then sSonst = "leer"

                sApp = Wert_Verschluesseln(sApp, nFaktor1)
                sWeb = Wert_Verschluesseln(sWeb, nFaktor2)
                sUser = Wert_Verschluesseln(sUser, nFaktor2)
                sPwd = Wert_Verschluesseln(sPwd, nFaktor3)
                sMail = Wert_Verschluesseln(sMail, nFaktor2)
                sSonst = Wert_Verschluesseln(sSonst, nFaktor1)

                PrintLine(nFile, sApp)
                PrintLine(nFile, sWeb)
                PrintLine(nFile, sUser)
                PrintLine(nFile, sPwd)
                PrintLine(nFile, sMail)
                PrintLine(nFile, sSonst)

            Next
            '
            'sortierte Liste beendet
            '
            FileClose(nFile)

        Catch ex As Exception
            'Ist das Original schon gelöscht, kommt die Sicherungskopie an seine Stelle
            If nFile <> 0 Then
                FileClose(nFile)
                File.Copy(sSchlDirectory & "EnigmaSich.txt", sSchlDirectory & sSchlDatei, True)
            End If
            MessageBox.Show(ex.Message, "Sub: SchlDatei_Del_Write / ErrorNr: " & Err.Number & " / ErrorSource: " & ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
            bError = True
        End Try
    End Sub

    '
    'DataGridView füllen
    '
    Private Sub dgvKlarText_Fill()
        ' Clears the DataSet and the grid, decodes every entry of the key file into the "Daten"
        ' table, shows the rows matching the search text sorted by App, and enables or disables
        ' the row buttons.
        Dim nFile As Integer
        Dim sLine As String
        Dim sApp As String = ""
        Dim sWeb As String = ""
        Dim sUser As String = ""
        Dim sPwd As String = ""
        Dim sMail As String = ""
        Dim sSonst As String = ""
        Dim sSuchString As String
        Dim rowDaten As DataRow
        Dim dsRows() As DataRow
        Dim rowMain As DataRow


        On Error GoTo Err_SchluesselFile_Lesen

        nFile = FreeFile()
        FileOpen(nFile, sSchlDirectory & sSchlDatei, OpenMode.Input)
        ' Both are cleared before reading, so each call rebuilds everything from the file.
        dsEnigma.Tables(0).Clear()
        dgvKlarText.Rows.Clear()

        ' The four header lines are skipped here; StartPwd_Read has already decoded them.
        sLine = LineInput(nFile)        'Startpwd

        sLine = LineInput(nFile)        'nfaktor1

        sLine = LineInput(nFile)        'nfaktor2

        sLine = LineInput(nFile)        'nfaktor3

        ' EOF is checked only before each App line, so every entry is read as a block of exactly
        ' six lines.
        Do While Not EOF(nFile)
            '
            'App
            '
            sLine = LineInput(nFile)
            ' Commas become periods, for the same Val reason as in StartPwd_Read.
            sLine = sLine.Replace(",", ".")
            sApp = Wert_Entschluesseln(sLine, nFaktor1)
            '
            'Website
            '
            sLine = LineInput(nFile)
            sLine = sLine.Replace(",", ".")
            sWeb = Wert_Entschluesseln(sLine, nFaktor2)
            If sWeb = "leer" Then sWeb = ""

            '
            'User
            '
            sLine = LineInput(nFile)
            sLine = sLine.Replace(",", ".")
            sUser = Wert_Entschluesseln(sLine, nFaktor2)
            If sUser = "leer" Then sUser = ""
            '
            'Passwort
            '
            sLine = LineInput(nFile)
            sLine = sLine.Replace(",", ".")
            sPwd = Wert_Entschluesseln(sLine, nFaktor3)
            If sPwd = "leer" Then sPwd = ""

            '
            'Mail
            '
            sLine = LineInput(nFile)
            sLine = sLine.Replace(",", ".")
            sMail = Wert_Entschluesseln(sLine, nFaktor2)
            If sMail = "leer" Then sMail = ""

            '
            'Sonstiges
            '
            sLine = LineInput(nFile)
            sLine = sLine.Replace(",", ".")
            sSonst = Wert_Entschluesseln(sLine, nFaktor1)
            If sSonst = "leer" Then sSonst = ""

            '
            'Daten einfügen
            '
            rowDaten = dsEnigma.Tables("Daten").NewRow()
            rowDaten("App") = sApp
            rowDaten("Web") = sWeb
            rowDaten("User") = sUser
            rowDaten("Pwd") = sPwd
            rowDaten("Mail") = sMail
            rowDaten("Sonst") = sSonst
            dsEnigma.Tables("Daten").Rows.Add(rowDaten)

        Loop
        dsEnigma.AcceptChanges()
        FileClose(nFile)

        '
        'sortierte liste aufbauen
        '
        sSuchString = "App LIKE '*'"
        If dfAppSearch.Text <> "" Then
            sSuchString = "App LIKE '%" & dfAppSearch.Text.Replace("'", "''") & "%' OR Web LIKE '%" & _
                                           dfAppSearch.Text.Replace("'", "''") & "%'"
        End If
        dsRows = dsEnigma.Tables(0).Select(sSuchString, "App")

        For nCount = 0 To dsRows.Length - 1
            rowMain = dsRows(nCount)
            ' The order of this array sets the grid columns App, Web, User, Mail, Pwd, Sonst,
            ' which export, edit and delete rely on.
            Dim row() As Object = {rowMain("App"), _
                                   rowMain("Web"), _
                                   rowMain("User"), _
                                   rowMain("Mail"), _
                                   rowMain("Pwd"), _
                                   rowMain("Sonst")}
            dgvKlarText.Rows.Add(row)
        Next
        ' Buttons that need a row are disabled when the filter leaves the grid empty.
        If dgvKlarText.Rows.Count <= 0 Then
            pbAendern.Enabled = False
            pbExcelExport.Enabled = False
            pbLoeschen.Enabled = False
            pbPrint.Enabled = False
            pbCopy.Enabled = False
        Else
            pbAendern.Enabled = True
            pbExcelExport.Enabled = True
            pbLoeschen.Enabled = True
            pbPrint.Enabled = True
            pbCopy.Enabled = True
        End If

        Exit Sub

Err_SchluesselFile_Lesen:
        Select Case Err.Number
            ' 53 is VB's "file not found" error. The file was never opened, so nothing is closed.
            Case 53
                MsgBox("Schlüsselfile " & sSchlDirectory & "Enigma.txt nicht gefunden", MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "Sub SchluesselFile_Lesen")
            Case Else
                MsgBox(Err.Description, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "Sub SchluesselFile_Lesen " & Err.Number)
                FileClose(nFile)

        End Select
    End Sub

    ''' <summary>
    ''' Decodes a line of numbers, each ending with "|", into a string with one character per
    ''' number. For number v at index n the steps reduce to v/A − 3 − 2n − 6/A − n/A. Example: A =
    ''' 2, n = 0, v = 150 gives 75 + 9 = 84, × 2 = 168, − 6 = 162, / 2 = 81, − 12 = 69, which is
    ''' passed to ChrW.
    ''' </summary>
    Private Function Wert_Entschluesseln(ByVal sZeile As String, ByVal A As Double) As String
        Dim sKeyWord As String = ""
        Dim nPosFrom As Integer
        Dim nPosTo As Integer
        Dim nLieferant As Double

        nPosFrom = 1
        ' nPosTo marks the bar that ends the first field; Mid takes the characters from nPosFrom
        ' up to that bar.
        nPosTo = InStr(nPosFrom, sZeile, "|")
        sKeyWord = ""


        ' n is the character index, so the same number yields different characters at different
        ' positions. The loop ends when no further bar is found, so text after the last bar is not
        ' decoded.
        For n = 0 To Len(sZeile)
            nLieferant = Val(Mid(sZeile, nPosFrom, nPosTo - nPosFrom))

            nLieferant = nLieferant / A
            nLieferant = nLieferant + 9 - n

            nLieferant = nLieferant * A
            nLieferant = nLieferant - 6 - n

            nLieferant = nLieferant / A
            nLieferant = nLieferant - n - 12


            ' ChrW takes an Integer, so the Double is rounded by VB's implicit conversion.
            sKeyWord = sKeyWord & ChrW(nLieferant)
            nPosFrom = nPosTo + 1
            nPosTo = InStr(nPosTo + 1, sZeile, "|")
            If nPosTo = 0 Then Exit For


        Next

        Return sKeyWord

    End Function


    ''' <summary>
    ''' Restores the window height, width and position from the ini file through oProfileString_Get.
    ''' The defaults are 490 × 550 and position 0,0.
    ''' </summary>
    Private Sub frmEnigmaFensterWerte_Festlegen()
        Dim sWert As String = ""


        '
        'Vorgaben für Fenster EnigmaFenster
        '
        oProfileString_Get("Enigma", "FensterHoehe", "490", sWert, sSchlDirectory, sIniDatei, 0, "")
        Me.Height = CInt(sWert)
        oProfileString_Get("Enigma", "FensterBreite", "550", sWert, sSchlDirectory, sIniDatei, 0, "")
        Me.Width = CInt(sWert)

        ' The location uses the return values of oProfileString_Get, while height and width read
        ' sWert after each call.
        Me.Location = New System.Drawing.Point( _
                                           oProfileString_Get("Enigma", "frmMainLocationX", _
                                             "0", sWert, sSchlDirectory, sIniDatei, 0, ""), _
                                           oProfileString_Get("Enigma", "frmMainLocationY", _
                                             "0", sWert, sSchlDirectory, sIniDatei, 0, ""))

    End Sub

    ''' <summary>
    ''' Disposes the tray icon and saves the window size and position to the ini file for the next
    ''' start.
    ''' </summary>
    Private Sub frmEnigma_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed

        ' Errors while writing the ini file are ignored, so they cannot block closing.
        Try
            If Not ntfy Is Nothing Then ntfy.Dispose()
            ' A height of 40 or less is not saved, so the previously stored values stay in place.
            If Me.Height <= 40 Then
                Exit Sub
            End If

            '
            'Höhe des Fenster sichern
            '
            WritePrivateProfileString("Enigma", "FensterHoehe", Me.Height.ToString, sSchlDirectory & sIniDatei)
            '
            'Breite des Fenster sichern
            '
            WritePrivateProfileString("Enigma", "FensterBreite", Me.Width.ToString, sSchlDirectory & sIniDatei)

            WritePrivateProfileString("Enigma", "frmMainLocationX", Me.Location.X.ToString, sSchlDirectory & sIniDatei)
            WritePrivateProfileString("Enigma", "frmMainLocationY", Me.Location.Y.ToString, sSchlDirectory & sIniDatei)

        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Stops the timer first so it fires only once per copy, then clears the whole clipboard,
    ''' including anything copied there since.
    ''' </summary>
    Private Sub Clipboard_Clear(myObject As Object, myEventArgs As EventArgs)
        Timer1.Stop()
        Timer1.Enabled = False
        Clipboard.Clear()
    End Sub


End Class
End Namespace
