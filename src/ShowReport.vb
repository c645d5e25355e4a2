' Fills a rich-text report on load with the outgoing calls of one account code or one extension,
' taken from MainForm's call records over the date range picked there, and lets the user print it.
' My.Settings.AccountCodes chooses which call field is matched against MainForm.TextBox1, and
' which header and column layout is written. Each listed call's billed cost is worked out in
' six-second steps and added to totals shown in a large closing line. Printing runs through
' PrintDocument1's BeginPrint, PrintPage and EndPrint events, which share m_nFirstCharOnPage to
' carry the print position from page to page.
Imports SollaRio

Public Class Showreport
    ''' <summary>
    ''' Index of the first character to lay out on the next printed page; BeginPrint sets it to 0
    ''' and each PrintPage advances it.
    ''' </summary>
    Dim m_nFirstCharOnPage As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Showreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim codeColumnTabs As String
        Dim ext As String
        Dim periodStart As Date = MainForm.DateTimePicker1.Value
        Dim periodEnd As Date = MainForm.DateTimePicker2.Value

        ' Strips the time of day so the range starts at midnight of the first picked date; the end
        ' below is pushed to 23:59:59 of its date, so both days count in full.
        periodStart = periodStart.AddHours(-periodStart.Hour)
        periodStart = periodStart.AddSeconds(-periodStart.Second)
        periodStart = periodStart.AddMinutes(-periodStart.Minute)


        periodEnd = periodEnd.AddHours(-periodEnd.Hour)
        periodEnd = periodEnd.AddSeconds(-periodEnd.Second)
        periodEnd = periodEnd.AddMinutes(-periodEnd.Minute)
        periodEnd = periodEnd.AddHours(+23)
        periodEnd = periodEnd.AddMinutes(+59)
        periodEnd = periodEnd.AddSeconds(+59)

        RichTextBoxEx1.Font = New Font("Tahoma", 10, FontStyle.Regular)

        Dim calldata As NBX.CallDataType
        Dim header As String
        Dim totalCost As Double
        Dim totalTime As Long
        Dim nooflines As Integer

        ' CInt on the text box throws if it does not hold a number, so both lookups assume a
        ' numeric code or extension.
        If My.Settings.AccountCodes Then
            header = vbTab + vbTab + "NBX Call Cost Auditor Report for Account Code: " + MainForm.TextBox1.Text + " (" + MainForm.myNBX.AccountCodes(CInt(MainForm.TextBox1.Text)).Name + ")" + vbCrLf
        Else
            header = "NBX Call Cost Auditor Report for Extension: " + MainForm.TextBox1.Text + " (" + MainForm.myNBX.Users(CInt(MainForm.TextBox1.Text)).FirstName + " " + MainForm.myNBX.Users(CInt(MainForm.TextBox1.Text)).LastName + ")" + vbCrLf
        End If

        If MainForm.SoftLicense.IsValid(10001, MainForm.myNBX) = False Then
            header = "UNREGISTERED - UP TO 10 RECORDS WILL BE SHOWN" + vbCrLf + header
        End If

        header = header + vbTab + periodStart.ToString + " - " + periodEnd.ToString + vbCrLf

        RichTextBoxEx1.AppendText(header)
        ' Only the header is in the box at this point, so selecting everything gives just the
        ' header the 13-point bold font.
        RichTextBoxEx1.SelectAll()
        RichTextBoxEx1.SelectionFont = New Font("Tahoma", 13, FontStyle.Bold)
        totalCost = 0
        totalTime = 0

        ext = MainForm.TextBox1.Text

        codeColumnTabs = vbTab
        ' For example, a 9-character code gives 9 / 4 = 2.25 > 1 and adds a second tab; a later
        ' 12-character code gives 3 > 2 and adds a third.
        For Each calldata In MainForm.CallRecords
            ' Widens the account-code column for long codes. Each record can add at most one tab,
            ' so codeColumnTabs.Length is the tab count.
            If (calldata.authCode.Length / 4) > codeColumnTabs.Length Then
                codeColumnTabs = codeColumnTabs + vbTab
            End If
        Next

        ' nooflines is doubled after each listed row. From 0 it never grows, so the listing is
        ' unlimited. From 1 it reaches 2, 4, ... 1024 after the tenth row, which stops the listing
        ' there.
        nooflines = 0
        If MainForm.SoftLicense.IsValid(10001, MainForm.myNBX) = False Then
            nooflines = 1
        End If

        If My.Settings.AccountCodes Then
            Dim i As Integer
            Dim numIn As Integer
            Dim numOut As Integer

            RichTextBoxEx1.AppendText(vbCrLf + "Account" + codeColumnTabs + "Date & " + Chr(9) + Chr(9) + Chr(9) + "Number" + Chr(9) + Chr(9) + "Cost Per" + Chr(9) + "Duration" + Chr(9) + "Call" + vbCrLf + " Code" + codeColumnTabs + " Time" + Chr(9) + Chr(9) + Chr(9) + " Called" + Chr(9) + Chr(9) + " Minute" + Chr(9) + Chr(9) + " (Seconds)" + Chr(9) + "Cost" + vbCrLf + vbCrLf)

            numIn = 0
            numOut = 0

            For Each calldata In MainForm.CallRecords
                If calldata.authCode = ext Then
                    Dim userCallCost = MainForm.GetCallCost(calldata)

                    ' A call is listed only if it is outgoing, started inside the period, and
                    ' either has a nonzero rate or CheckBox1 asks for zero-cost calls too.
                    If ((userCallCost <> 0) Or (MainForm.CheckBox1.Checked = True)) And (calldata.startTime >= periodStart) And (calldata.startTime <= periodEnd) And (calldata.theType = NBX.CallType.Outgoing) Then
                        ' Bills the per-minute rate in six-second steps, rounding up: a rate of 12
                        ' on a 45-second call gives 12 / 10 * Ceiling(7.5) = 1.2 * 8 = 9.6, which
                        ' is then scaled by 0.01 when formatted as currency.
                        Dim billableCallCost = userCallCost / 10 * Math.Ceiling(calldata.secondDuration / 6)

                        totalTime = totalTime + calldata.secondDuration
                        totalCost = totalCost + billableCallCost

                        Dim spacer As String = Chr(9) + Chr(9)

                        ' Adds tabs according to how much shorter this code is than the widened
                        ' code column, about one tab per four characters, so the date column lines
                        ' up.
                        For i = 0 To ((codeColumnTabs.Length - calldata.authCode.Length) / 4)
                            spacer = spacer + Chr(9)
                        Next

                        RichTextBoxEx1.AppendText(calldata.authCode + spacer + CStr(calldata.startTime) + Chr(9) + calldata.PartyCalled + Chr(9) + userCallCost.ToString + Chr(9) + Chr(9) + CStr(calldata.secondDuration) + Chr(9) + Chr(9) + (billableCallCost * 0.01).ToString("C") + vbCrLf)
                        nooflines = nooflines + nooflines
                        numOut = numOut + 1
                        ' Below 1024 the loop continues; at 1024 it jumps straight to the totals,
                        ' so later records, incoming ones included, are no longer counted.
                        If nooflines < 1024 Then
                        Else
                            GoTo further
                        End If
                    ElseIf (calldata.startTime >= periodStart) And (calldata.startTime <= periodEnd) And (calldata.theType = NBX.CallType.Incoming) Then
                        numIn = numIn + 1
                    End If
                End If
            Next

further:
            ' Splits the seconds into minutes and a remainder: 125 seconds gives Int(125 / 60) = 2
            ' minutes and 125 - 120 = 5 seconds; Str puts a leading space before each number.
            Dim costString As String = vbCrLf + "Total Cost: " + (totalCost * 0.01).ToString("C") + ", Total Time:" + Str(Int(totalTime / 60)) + " minutes," + Str(totalTime - (Int(totalTime / 60) * 60)) + " seconds." + vbCrLf + "Total calls - Incoming: " & numIn & "  Outgoing: " & numOut

            RichTextBoxEx1.AppendText(costString)
            ' Selects the summary just appended at the end of the text, so only it gets the
            ' 16-point bold font.
            RichTextBoxEx1.Select(RichTextBoxEx1.TextLength - costString.Length + 1, costString.Length)
            RichTextBoxEx1.SelectionFont = New Font("Tahoma", 16, FontStyle.Bold)


        Else
            ' now printing stuff out for the user specific case

            Dim numIn As Integer
            Dim numOut As Integer

            RichTextBoxEx1.AppendText(vbCrLf + "Extension" + Chr(9) + "Date & " + Chr(9) + Chr(9) + Chr(9) + "Number" + Chr(9) + Chr(9) + "Cost Per" + Chr(9) + "Duration" + Chr(9) + "Call" + vbCrLf + Chr(9) + Chr(9) + " Time" + Chr(9) + Chr(9) + Chr(9) + " Called" + Chr(9) + Chr(9) + " Minute" + Chr(9) + Chr(9) + " (Seconds)" + Chr(9) + "Cost" + vbCrLf + vbCrLf)
            numIn = 0
            numOut = 0

            For Each calldata In MainForm.CallRecords

                ' Listed calls are matched on the originating extension. The ElseIf counts
                ' incoming calls whose destination is this extension, and it is reached only when
                ' the originator differs.
                If calldata.OriginatingExtension = ext Then
                    Dim userCallCost = MainForm.GetCallCost(calldata)

                    If ((userCallCost <> 0) Or (MainForm.CheckBox1.Checked = True)) And (calldata.startTime >= periodStart) And (calldata.startTime <= periodEnd) And (calldata.theType = NBX.CallType.Outgoing) Then
                        Dim billableCallCost = userCallCost / 10 * Math.Ceiling(calldata.secondDuration / 6)

                        totalTime = totalTime + calldata.secondDuration
                        totalCost = totalCost + billableCallCost


                        ' Unlike the account-code layout, the first column is a fixed two tabs and
                        ' the start time uses an explicit MM/dd/yy 12-hour format.
                        RichTextBoxEx1.AppendText(calldata.OriginatingExtension + Chr(9) + Chr(9) + Format(calldata.startTime, "MM/dd/yy hh:mm:ss tt") + Chr(9) + calldata.PartyCalled + Chr(9) + userCallCost.ToString + Chr(9) + Chr(9) + CStr(calldata.secondDuration) + Chr(9) + Chr(9) + (billableCallCost * 0.01).ToString("C") + vbCrLf)
                        nooflines = nooflines + nooflines
                        numOut = numOut + 1
                        ' Same ten-row cap as above; Exit For leaves the loop just as the GoTo
                        ' does there.
                        If nooflines < 1024 Then
                        Else
                            Exit For
                        End If
                    End If
                ElseIf (calldata.DestinationExtension = ext) And (calldata.startTime >= periodStart) And (calldata.startTime <= periodEnd) And (calldata.theType = NBX.CallType.Incoming) Then
                    numIn = numIn + 1
                End If
            Next
            Dim coststring As String = vbCrLf + "Total Cost: " + (totalCost * 0.01).ToString("C") + ", Total Time:" + Str(Int(totalTime / 60)) + " minutes, " + Str(totalTime - (Int(totalTime / 60) * 60)) + " seconds." + vbCrLf + "Total calls - Incoming: " + CStr(numIn) + "  Outgoing: " + CStr(numOut)
            RichTextBoxEx1.AppendText(coststring)
            RichTextBoxEx1.Select(RichTextBoxEx1.TextLength - coststring.Length + 1, coststring.Length)
            RichTextBoxEx1.SelectionFont = New Font("Tahoma", 16, FontStyle.Bold)

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintDialog1.Document = Me.PrintDocument1

        ' Any exception from Print is reported with one fixed message box, and printing is
        ' abandoned.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                PrintDocument1.Print()
            Catch
                MsgBox("Error: Server unavailable!", MsgBoxStyle.Critical, "ERROR")
            End Try
        End If

    End Sub


    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Restarting at character 0 makes each print job begin at the top of the report, even
        ' after an earlier job.
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage


        ' FormatRange lays out this page starting at the current position and returns where the
        ' next page should begin. Pages continue while that position is short of the text length.
        m_nFirstCharOnPage = RichTextBoxEx1.FormatRange(False, e, m_nFirstCharOnPage, RichTextBoxEx1.TextLength)

        If (m_nFirstCharOnPage < RichTextBoxEx1.TextLength) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Runs once after the last page, closing off the FormatRange calls made during PrintPage.
        RichTextBoxEx1.FormatRangeDone()
    End Sub

End Class
