Imports CallCostAuditor.My
Imports SollaRio

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the NBX stand-in, started once on this machine, and the program's own
''' settings and main form, set as the wizard would leave them.
''' </summary>
Friend Module Helpers
    Public Const WebPort As Integer = 18080
    Public Const Address As String = "127.0.0.1:18080"
    Public Const AdminPassword As String = "0000"
    Public Const BillingPassword As String = "bill"
    Private m_started As Boolean

    Public Sub StartStandIn()
        If m_started Then Return
        NbxStandIn.NbxStandIn.Start(AdminPassword, BillingPassword, WebPort)
        MySettings.Default("NbxDiscoveryAddress") = "127.0.0.1"
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("en-US")
        m_started = True
    End Sub

    ''' <summary>The settings that the wizard saves, for local area code 636 with prefix 575 at 12 cents.</summary>
    Public Sub UseCosts(ByVal accountCodes As Boolean)
        StartStandIn()
        MySettings.Default.AccountCodes = accountCodes
        MySettings.Default.DefaultCost = 10
        MySettings.Default.AreaCodeString = "800 0;888 0;866 0;877 0;636 0;212 8;"
        MySettings.Default.AreaCodeAndPrefixString = "636-575 12;"
        MySettings.Default.NbxAddress = Address
        MySettings.Default.BillingPassword = BillingPassword
        MySettings.Default.AdminPassword = AdminPassword
        MySettings.Default.IsSetup = True
    End Sub

    Public Function NewNBX() As NBX
        StartStandIn()
        Return New NBX With {.Address = Address, .AdminPassword = AdminPassword, .BillingPassword = BillingPassword}
    End Function

    ''' <summary>
    ''' Runs click, and hands each modal dialog that it opens, in turn, to the next answer, which
    ''' reads or fills it and closes it. Fails when a dialog went unanswered or an answer unused.
    ''' </summary>
    Public Sub Answer(ByVal click As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim unexpected As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f))
                                   If dialog Is Nothing Then Return
                                   seen.Add(dialog)
                                   If pending.Count = 0 Then
                                       unexpected = dialog
                                       dialog.Close()
                                   Else
                                       pending.Dequeue()(dialog)
                                   End If
                               End Sub
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose()
        End Try
        Assert.Null(unexpected)
        Assert.Empty(pending)
    End Sub

    ''' <summary>Every control on the form, nested ones included.</summary>
    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Types text into the dialog's text box, as into an InputBox.</summary>
    Public Function Typing(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   AllControls(f).OfType(Of TextBox)().First().Text = text
                   Press(f, "OK")
               End Sub
    End Function

    ''' <summary>Presses the dialog's button whose text is buttonText.</summary>
    Public Sub Press(ByVal dialog As Form, ByVal buttonText As String)
        AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = buttonText).PerformClick()
    End Sub

    ''' <summary>
    ''' Adds a message box's text to messages and presses its button. Mono's message box paints
    ''' its text itself, from a field of its own.
    ''' </summary>
    Public Function Reading(ByVal messages As List(Of String), Optional ByVal buttonText As String = "OK") As Action(Of Form)
        Return Sub(f)
                   messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                   Press(f, buttonText)
               End Sub
    End Function
End Module

Friend Module Printing
    ''' <summary>Prints the document to a preview and returns how many pages it made.</summary>
    Public Function PreviewPages(ByVal document As Drawing.Printing.PrintDocument) As Integer
        Dim preview As New Drawing.Printing.PreviewPrintController
        document.PrintController = preview
        document.Print()
        Return preview.GetPreviewPageInfo().Length
    End Function
End Module
