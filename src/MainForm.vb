Imports SollaRio

''' <summary>
''' Holds the NBX connection, the license object and the call list that Button1 refills before each
''' report. GetCallCost prices one call from the cost lists the wizard saves.
''' </summary>
Public Class MainForm
    Friend myNBX As New NBX
    Friend SoftLicense As New SoftLicense
    Friend CallRecords As New List(Of NBX.CallDataType)

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On first run the wizard is shown modally before the settings are read, so the address
        ' and passwords below are the ones it leaves.
        If Not My.Settings.IsSetup Then ShowWizard()
        myNBX.Address = My.Settings.NbxAddress
        myNBX.BillingPassword = My.Settings.BillingPassword
        myNBX.AdminPassword = My.Settings.AdminPassword
        ' The results are not checked; a failed fetch leaves Users empty, because Fetch clears the
        ' collection first.
        myNBX.GetUsers()
        ' Account codes are read only when the AccountCodes setting is on; otherwise AccountCodes
        ' stays empty.
        If My.Settings.AccountCodes Then myNBX.GetAccountCodes()
    End Sub

    Private Sub ShowWizard()
        Using wizard As New FormWizard
            wizard.ShowDialog()
        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' GetCallRecords clears CallRecords and refills it. Any result other than OK (bad
        ' password, no answer or an unparsable reply) leaves the list empty and opens no report.
        If myNBX.GetCallRecords(CallRecords) <> NBX.NBXError.OK Then
            MsgBox("Cannot communicate with NBX. Verify all information is correct")
        Else
            Using report As New Showreport
                report.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ShowWizard()
    End Sub

    ''' <summary>
    ''' The call's rate in cents a minute from the wizard's saved costs: its area code and
    ''' prefix, else its area code, else the default cost.
    ''' </summary>
    Public Function GetCallCost(ByVal calldata As NBX.CallDataType) As Double
        Dim digits As String = String.Empty
        ' Only digits are kept, so "(212) 555-0100" becomes "2125550100".
        For Each c As Char In calldata.PartyCalled
            If Char.IsDigit(c) Then digits &= c
        Next
        ' An 11-digit number with a leading 1 loses it, so "16365750042" becomes "6365750042".
        ' Both tests of the plain And are always evaluated.
        If digits.Length = 11 And digits.StartsWith("1") Then digits = digits.Substring(1)
        ' FindCost writes cost only on a match, so a number found in neither list keeps this
        ' default.
        Dim cost As Double = My.Settings.DefaultCost
        ' With fewer than six digits, as with "63657", neither lookup runs and the default is
        ' returned.
        If digits.Length >= 6 Then
            ' The area code and prefix key comes first, e.g. "636-575". Only when it is not found
            ' is the area code alone tried.
            If Not FindCost(My.Settings.AreaCodeAndPrefixString, digits.Substring(0, 3) & "-" & digits.Substring(3, 3), cost) Then
                FindCost(My.Settings.AreaCodeString, digits.Substring(0, 3), cost)
            End If
        End If
        Return cost
    End Function

    ''' <summary>Looks key up in a saved cost list such as "636 6;636-575 12;".</summary>
    Private Function FindCost(ByVal costList As String, ByVal key As String, ByRef cost As Double) As Boolean
        ' The trailing ";" yields an empty entry, which fails the two-part test below. With
        ' duplicate keys, the first entry wins.
        For Each entry As String In costList.Split(";"c)
            Dim parts() As String = entry.Trim.Split(" "c)
            If parts.Length = 2 AndAlso parts(0) = key Then
                ' Val reads the leading number of the cost field, so "12" gives 12.
                cost = Val(parts(1))
                Return True
            End If
        Next
        Return False
    End Function
End Class
