Imports System.Drawing.Printing
Imports CallCostAuditor.My

''' <summary>
''' Drives MainForm's View Report button against the local NBX, with the settings from UseCosts, and
''' reads the text of the Showreport dialog it opens.
''' </summary>
Public Class ReportTests
    ''' <summary>The main window with its report fields filled and its NBX's directory read.</summary>
    Private Function Main(ByVal code As String, ByVal first As Date, ByVal last As Date, ByVal listFree As Boolean) As MainForm
        ' The default form instance is shared by every test, so each call sets all the report
        ' fields again. It is shown only the first time.
        Dim form As MainForm = MyProject.Forms.MainForm
        If Not form.Visible Then form.Show()
        ' Replacing myNBX points the form at the local server, whatever the Load handler read from
        ' the settings.
        form.myNBX = NewNBX()
        form.myNBX.GetUsers()
        form.myNBX.GetAccountCodes()
        form.DateTimePicker1.Value = first
        form.DateTimePicker2.Value = last
        form.TextBox1.Text = code
        form.CheckBox1.Checked = listFree
        Return form
    End Function

    ''' <summary>Presses View Report and returns the report's text.</summary>
    Private Function Report(ByVal form As MainForm) As String
        Dim text As String = Nothing
        ' ShowDialog returns only after the answer closes the dialog, so text is filled in before
        ' Report returns.
        Answer(Sub() form.Button1.PerformClick(), Sub(f)
                                                     text = CType(f, Showreport).RichTextBoxEx1.Text
                                                     f.Close()
                                                 End Sub)
        Return text
    End Function

    <Fact>
    Public Sub ReportByExtensionListsThePricedOutgoingCallsOfTheRangeWithTotals()
        UseCosts(False)
        Dim text As String = Report(Main("101", #11/4/2026 3:00:00 PM#, #11/5/2026 8:00:00 AM#, False))
        Assert.Contains("Extension: 101 (Ann Smith)", text)
        Assert.Contains("3125550155", text)
        ' Columns are tab-separated. The 12 is the 636-575 prefix rate from GetCallCost.
        Assert.Contains("16365759000" & vbTab & "12" & vbTab & vbTab & "75" & vbTab & vbTab & "$0.16", text)
        Assert.Contains("13035550144", text)
        Assert.DoesNotContain("17025550133", text)
        ' This number's area code, 888, costs 0, so it is left out while CheckBox1 is unchecked.
        Assert.DoesNotContain("18885550100", text)
        Assert.Contains("Total Cost: $1.60, Total Time: 15 minutes,  33 seconds.", text)
        Assert.Contains("Total calls - Incoming: 1  Outgoing: 7", text)
    End Sub

    <Fact>
    Public Sub CallsThatCostNothingAreListedOnlyWhenAsked()
        UseCosts(False)
        ' With CheckBox1 checked, the free call is listed and counted as one more outgoing call,
        ' but the total cost stays the same.
        Dim text As String = Report(Main("101", #11/4/2026#, #11/5/2026#, True))
        Assert.Contains("18885550100" & vbTab & "0" & vbTab, text)
        Assert.Contains("Total Cost: $1.60", text)
        Assert.Contains("Outgoing: 8", text)
    End Sub

    <Fact>
    Public Sub ReportByAccountCodeListsTheCallsMadeUnderTheCode()
        ' UseCosts(True) turns the AccountCodes setting on, so the text box's 1002 is reported as
        ' an account code, labelled with its name.
        UseCosts(True)
        Dim text As String = Report(Main("1002", #11/2/2026#, #11/5/2026#, False))
        Assert.Contains("Account Code: 1002 (Support)", text)
        ' The called party appears as recorded, dashes included, even though GetCallCost strips
        ' them when pricing.
        Assert.Contains("1-314-555-0177", text)
        Assert.Contains("12145550188", text)
        Assert.DoesNotContain("18005550123", text)
        Assert.DoesNotContain("13145550102", text)
        Assert.Contains("Total Cost: $2.57, Total Time: 25 minutes, 35 seconds.", text)
        Assert.Contains("Total calls - Incoming: 0  Outgoing: 3", text)
    End Sub

    <Fact>
    Public Sub UnregisteredReportStopsAtTenCalls()
        UseCosts(False)
        ' SoftLicense.IsValid returns False, so the report carries the UNREGISTERED line and stops
        ' at ten calls, though this range holds more.
        Dim text As String = Report(Main("101", #11/2/2026#, #11/7/2026#, False))
        Assert.StartsWith("UNREGISTERED - UP TO 10 RECORDS WILL BE SHOWN", text)
        Assert.Contains("Outgoing: 10", text)
    End Sub

    <Fact>
    Public Sub RefusedBillingPasswordShowsNoReport()
        UseCosts(False)
        Dim form As MainForm = Main("101", #11/2/2026#, #11/5/2026#, False)
        ' The refused billing password makes GetCallRecords return BadPassword. Button1 then shows
        ' the message box instead of the report, and Answer fails if any other dialog appears.
        form.myNBX.BillingPassword = "0000"
        Dim messages As New List(Of String)
        Answer(Sub() form.Button1.PerformClick(), Reading(messages))
        Assert.Equal({"Cannot communicate with NBX. Verify all information is correct"}, messages)
    End Sub

    <Fact>
    Public Sub ReportPrintsItsWholeTextPageByPage()
        UseCosts(False)
        Dim pages As New List(Of Integer)
        Answer(Sub() Main("101", #11/4/2026#, #11/5/2026#, False).Button1.PerformClick(),
               Sub(f)
                   Dim report As Showreport = CType(f, Showreport)
                   ' PreviewPages prints to a preview controller, so pages are counted without a
                   ' printer.
                   pages.Add(PreviewPages(report.PrintDocument1))
                   ' A further 150 tabbed lines force several pages. The count depends on font
                   ' height and margins, so only a range is checked.
                   report.RichTextBoxEx1.AppendText(String.Concat(Enumerable.Repeat("101" & vbTab & vbTab & "one more line" & vbCrLf, 150)))
                   pages.Add(PreviewPages(report.PrintDocument1))
                   f.Close()
               End Sub)
        Assert.Equal(1, pages(0))
        Assert.InRange(pages(1), 3, 6)
    End Sub
End Class
