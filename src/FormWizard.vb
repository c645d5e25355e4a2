' A setup wizard on tabs 0 to 7 collects several settings: whether calls are tracked by account
' code, a flat or default per-minute rate, area codes treated as local with prefixes still
' charged, per-area-code and per-prefix costs, and the NBX address and passwords. Button1_Click
' acts on the current tab and picks the next one, skipping the exclusions or cost tabs depending
' on the area-code list and the flat-rate choice, and Button2_Click mirrors those skips when going
' back. Form state ties the steps together. The exclusions collection maps each area code to its
' prefixes, PopulateTree turns the lists and exclusions into CostTree, and SaveSettings writes
' that tree into My.Settings. The last steps load users and account codes from MainForm.myNBX,
' build a printable summary in rtfbox and set IsSetup on Finish.
Imports SollaRio
Imports System.Drawing.Printing
Imports SollaRio.PrintStuff

Public Class FormWizard
#Region "Form Loading"
    Private Sub FormWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim temp As String = String.Empty
        ' Starts on tab 0 with the button labelled Next, since Button1_Click relabels it Finish
        ' only on reaching the summary.
        TabControl1.SelectedIndex = 0
        SollaRio.NBX.FindNBX(temp)
        Button1.Text = "Next"
    End Sub
#End Region

#Region "Buttons"
    ''' <summary>
    ''' Steps TabControl1 back one tab, except from tab 5, where it undoes the skips Button1_Click
    ''' made going forward. Setting SelectedIndex twice raises TabControl1_SelectedIndexChanged for
    ''' the intermediate tab too, which acts only on tab 5.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TabControl1.SelectedIndex > 0 Then
            'If going back from a summary tab, set the button to say 'next' again
            If TabControl1.SelectedIndex = 7 Then Button1.Text = "Next"
            'automatically disable/enable the buttons
            RemoveExclusionButton.Enabled = False
            RemoveAreaCodeButton.Enabled = False
            'Next link is dependent on answer on flat rate,
            'so if going back, make sure flat rate is selected.
            If TabControl1.SelectedIndex = 5 And AllowedAreaCodesList.Items.Count = 0 Then
                TabControl1.SelectedIndex = 3
            End If
            ' A flat rate skips cost tab 4 going forward, so 5 becomes 4 and the decrement gives
            ' tab 3.
            If TabControl1.SelectedIndex = 5 And YesFlatRateRadioButton.Checked Then
                TabControl1.SelectedIndex = 4
            End If
            TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
        End If
        ' The print button belongs to the summary tab, so any step back hides it; Button1_Click
        ' shows it again at tab 6.
        Button4.Visible = False
    End Sub

    ''' <summary>
    ''' Each case checks the current tab and sets the following tab, which is not always index + 1.
    ''' Cases 2, 3 and 4 run PopulateTree and SaveSettings so that CostTree and My.Settings hold the
    ''' costs before the network tab.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim areaCode As String
        Select Case TabControl1.SelectedIndex
            Case 0
                ' The account-code choice made here is read again in case 5, populateDirectory,
                ' DoSummary and SaveSettings.
                If Not YesAccountCodesRadioButton.Checked And Not NoAccountCodesRadioButton.Checked Then
                    MsgBox("Please select an option")
                Else : TabControl1.SelectedIndex += 1
                End If
            Case 1
                ' The cost text is not checked as a number; PopulateTree reads it with Val, so
                ' "5c" gives 5 and "abc" gives 0.
                If (YesFlatRateRadioButton.Checked = False And NoFlatRateRadioButton.Checked = False) Or CostPerMinuteTextBox.Text = "" Then
                    MsgBox("Please select an option and the default cost.")
                Else : TabControl1.SelectedIndex += 1
                End If
            Case 2
                ' An empty list means nothing is local, so tab 3 has no area code to attach
                ' prefixes to and is skipped; answering No stays on tab 2.
                If AllowedAreaCodesList.Items.Count = 0 Then
                    If MsgBox("You have listed NO area codes to exclude, which means ALL calls will be charged as long distance. Is this ok?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'LEAVE AREA CODES AS THEY ARE (EMPTY)
                        AllowedAreaCodesList2.Items.Clear()
                        ' Per-code pricing goes to cost tab 4; with a flat rate the tree is still
                        ' built and saved, holding the default rate, and the wizard moves on to
                        ' network tab 5.
                        If NoFlatRateRadioButton.Checked = True Then
                            PopulateTree()
                            TabControl1.SelectedIndex = 4
                        Else
                            'Try and find the NBX
                            Dim result As String = String.Empty
                            ' The result variable is read after the call; when it stays empty,
                            ' Label28 is left as it was.
                            SollaRio.NBX.FindNBX(result)
                            If Not result = String.Empty Then
                                Label28.Text = "Suggested address: " & result
                                Label28.Visible = True
                            End If
                            PopulateTree()
                            SaveSettings()
                            TabControl1.SelectedIndex = 5
                        End If
                    End If
                Else
                    ' Copies the area codes into the tab 3 list and clears the shown prefixes. The
                    ' exclusions collection is kept, so prefixes entered earlier for an area code
                    ' reappear when it is selected again.
                    AllowedAreaCodesList2.Items.Clear()
                    ExclusionsList.Items.Clear()
                    'POPULATE AREA CODES LIST
                    For Each areaCode In AllowedAreaCodesList.Items
                        AllowedAreaCodesList2.Items.Add(areaCode)
                    Next
                    ' Both exclusion buttons wait for a selection on tab 3:
                    ' AllowedAreaCodesList2_SelectedIndexChanged enables Add, and
                    ' ExclusionsList_SelectedIndexChanged enables Remove.
                    RemoveExclusionButton.Enabled = False
                    AddExclusionButton.Enabled = False
                    TabControl1.SelectedIndex += 1
                End If
            Case 3
                'GO ON TO NEXT
                RemoveExclusionButton.Enabled = False
                AddExclusionButton.Enabled = False
                ' Reached only with a non-empty area-code list. As in case 2, per-code pricing
                ' goes to tab 4, while a flat rate saves at once and skips to tab 5.
                If YesFlatRateRadioButton.Checked = False Then
                    PopulateTree()
                    TabControl1.SelectedIndex = 4
                Else
                    PopulateTree()
                    SaveSettings()
                    'Try and find the nbx
                    Dim result As String = String.Empty
                    SollaRio.NBX.FindNBX(result)
                    If Not result = String.Empty Then
                        Label28.Text = "Suggested address: " & result
                        Label28.Visible = True
                    End If
                    TabControl1.SelectedIndex = 5
                End If
            Case 4
                ' An empty tree means the base node was removed and no new default was set;
                ' SaveSettings reads CostTree.Nodes(0), so it must not run then.
                If CostTree.Nodes.Count = 0 Then
                    MsgBox("You haven't entered any cost. You must at least enter a default cost.", MsgBoxStyle.Critical, "Error")
                Else
                    Dim result As String = String.Empty
                    Me.SaveSettings()
                    SollaRio.NBX.FindNBX(result)
                    If Not result = String.Empty Then
                        Label28.Text = "Suggested address: " & result
                        Label28.Visible = True
                    End If
                    TabControl1.SelectedIndex = 5
                End If
            Case 5
                ' The checks stop at the first failure, so one message appears per click.
                If NetworkAddressTextBox.Text = "" Then
                    MsgBox("You must enter your NBX's network address.")
                ElseIf BillingPasswordTextBox.Text = "" Then
                    MsgBox("You must enter your NBX's billing password")
                ElseIf AdminPassBox1.Text = "" Then
                    MsgBox("You must enter a valid administrator password")
                ElseIf AdminPassBox1.Text <> AdminPassBox2.Text Then
                    MsgBox("Please retype your administrator password; both boxes do not match")
                    AdminPassBox1.Text = ""
                    AdminPassBox2.Text = ""
                ElseIf Not My.Computer.Network.IsAvailable Then
                    MsgBox("It appears your network connection is unavailable. Please check you network connection settings and verify your physical connection.")
                Else
                    ' The address and passwords are set on MainForm.myNBX before GetAccountCodes
                    ' and GetUsers are called on that same object.
                    MainForm.myNBX.Address = NetworkAddressTextBox.Text
                    MainForm.myNBX.BillingPassword = BillingPasswordTextBox.Text
                    MainForm.myNBX.AdminPassword = AdminPassBox1.Text
                    If YesAccountCodesRadioButton.Checked Then
                        ' VB's Or does not short-circuit, so GetUsers runs even when
                        ' GetAccountCodes already failed; both must return OK to reach tab 6.
                        If MainForm.myNBX.GetAccountCodes <> NBX.NBXError.OK Or MainForm.myNBX.GetUsers <> NBX.NBXError.OK Then
                            MsgBox("Cannot communicate with NBX. Verify all information is correct")
                        Else
                            'POPULATE DIRECTORY
                            Me.populateDirectory()
                            TabControl1.SelectedIndex = 6
                        End If
                    Else
                        ' Without account codes only the users are fetched; populateDirectory then
                        ' hides the account-code list.
                        If MainForm.myNBX.GetUsers <> NBX.NBXError.OK Then
                            MsgBox("Cannot communicate with NBX. Verify all information is correct")
                        Else
                            'POPULATE DIRECTORY
                            Me.populateDirectory()
                            TabControl1.SelectedIndex = 6
                        End If
                    End If
                End If
            Case 6
                ' Tab 6 needs no input. The summary is built now so tab 7 shows current values,
                ' and the same button then finishes.
                Button1.Text = "Finish"
                Button4.Visible = True
                DoSummary()
                TabControl1.SelectedIndex = 7
            Case 7
                ' IsSetup is set only here. SaveSettings may already have saved cost settings on
                ' earlier tabs, so a cancelled wizard leaves those saved without IsSetup.
                My.Settings.IsSetup = True
                My.Settings.Save()
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with one line per NBX user and, with account codes on, ListBox2 with the
    ''' codes from MainForm.myNBX; it always returns True.
    ''' </summary>
    Private Function populateDirectory() As Boolean
        labelAccountCodes.Visible = YesAccountCodesRadioButton.Checked
        ListBox2.Visible = YesAccountCodesRadioButton.Checked
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()

        For Each user As SollaRio.NBX.UserType In MainForm.myNBX.Users
            Dim theLine As String = String.Empty
            ' Pads each name to 20 characters so columns line up: "Smith" (5) gets 15 spaces,
            ' while a name of 20 or more characters is kept whole with one space after it.
            If user.LastName.Length < 20 Then theLine = user.LastName & Space(20 - user.LastName.Length) Else theLine = user.LastName & " "
            If user.FirstName.Length < 20 Then theLine = theLine & user.FirstName & Space(20 - user.FirstName.Length) Else theLine = theLine & user.FirstName & " "
            theLine = theLine & user.Extension
            ListBox1.Items.Add(theLine)
        Next

        If YesAccountCodesRadioButton.Checked Then
            ' ListBox1 is narrowed to leave room for ListBox2 when the codes are shown, and
            ' widened when they are hidden.
            ListBox1.Width = 345
            For Each x As SollaRio.NBX.AccountCodeType In MainForm.myNBX.AccountCodes
                ListBox2.Items.Add(x.Code)
            Next x
        Else
            ListBox1.Width = 458
        End If

        Return True
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Only Yes closes; No and Cancel both keep the wizard open.
        If MsgBox("Are you sure you don't want to continue? Your current settings will be lost.", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            'CANCEL WIZARD
            Me.Close()
        End If
    End Sub
#End Region

#Region "Do your list stuff here!"
    Private Sub AddAreaCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAreaCodeButton.Click
        ' A Cancel returns an empty string, which has no comma and is not 3 long, so nothing is
        ' added.
        Dim tempData As String = InputBox("Please enter an area code you would like to exclude. Optionally, you may enter multiple area codes seperated with commas.", "Enter area codes")
        tempData = tempData.Replace(" ", "")
        If tempData.Contains(",") Then 'Multiple Area codes
            Dim ss As String() = tempData.Split(",")
            For Each tempData In ss
                ' Only pieces exactly 3 characters long are kept, and Trim(Str(Val(x))) turns each
                ' into its number: "636" stays "636", "012" becomes "12" and "abc" becomes "0".
                ' Example: "636, 314,12" adds 636 and 314 and drops "12". Duplicates are added
                ' again.
                If tempData.Length = 3 Then
                    AllowedAreaCodesList.Items.Add(Trim(Str(Val(tempData))))
                End If
            Next
        Else
            'Single area code
            If tempData.Length = 3 Then
                AllowedAreaCodesList.Items.Add(Trim(Str(Val(tempData))))
            End If
        End If
    End Sub

    Private Sub AllowedAreaCodesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowedAreaCodesList.SelectedIndexChanged
        ' Removal is disabled again by RemoveAreaCodeButton_Click and Button2_Click, not here when
        ' the selection clears.
        If Not AllowedAreaCodesList.SelectedIndex = -1 Then
            RemoveAreaCodeButton.Enabled = True
        End If
    End Sub

    Private Sub RemoveAreaCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAreaCodeButton.Click
        ' Relies on the button being enabled only while an item is selected; RemoveAt with index
        ' -1 would throw.
        AllowedAreaCodesList.Items.RemoveAt(AllowedAreaCodesList.SelectedIndex)
        RemoveAreaCodeButton.Enabled = False
    End Sub

    'INCLUSIONS LIST
    Private exclusions As New System.Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' exclusions maps an area code to its prefixes: NameValueCollection.Add with an existing key
    ''' appends, and Get returns all values joined by commas, e.g. "636" gives "575,314". Selecting
    ''' an area code reloads ExclusionsList from that string.
    ''' </summary>
    Private Sub AllowedAreaCodesList2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowedAreaCodesList2.SelectedIndexChanged
        If Not AllowedAreaCodesList2.SelectedIndex = -1 Then
            RemoveExclusionButton.Enabled = False
            AddExclusionButton.Enabled = True
            ExclusionsList.Items.Clear()
            'Pull exclusions
            Dim tempString As String
            ' Comparing a String with Nothing by = treats Nothing as empty, so both a missing key
            ' and an empty value skip the split.
            If Not exclusions.Get(AllowedAreaCodesList2.SelectedItem) = Nothing Then
                For Each tempString In exclusions.Get(AllowedAreaCodesList2.SelectedItem).Split(",")
                    ExclusionsList.Items.Add(tempString)
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds prefixes under the area code selected in AllowedAreaCodesList2. This button is enabled
    ''' only by that list's SelectedIndexChanged handler with a selection.
    ''' </summary>
    Private Sub AddExclusionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExclusionButton.Click
        Dim tempData As String = InputBox("Please enter a prefix you would like to exclude. Optionally, you may enter multiple prefixes seperated with commas.", "Enter area codes")
        tempData = tempData.Replace(" ", "")
        If tempData = "" Then Exit Sub
        If tempData.Contains(",") Then 'Multiple Area codes
            Dim ss As String() = tempData.Split(",")
            For Each tempData In ss
                ' Same 3-character rule and number conversion as for area codes. Each kept prefix
                ' goes both into exclusions and into the visible list, which keeps the two in
                ' step.
                If Not tempData = "" And tempData.Length = 3 Then
                    exclusions.Add(AllowedAreaCodesList2.SelectedItem, Trim(Str(Val(tempData))))
                    ExclusionsList.Items.Add(Trim(Str(Val(tempData))))
                End If
            Next
        Else
            'Single area code
            If tempData.Length = 3 Then
                exclusions.Add(AllowedAreaCodesList2.SelectedItem, Trim(Str(Val(tempData))))
                ExclusionsList.Items.Add(Trim(Str(Val(tempData))))
            End If
        End If
    End Sub

    ''' <summary>
    ''' NameValueCollection.Remove drops every value of a key, so the key is removed and re-added
    ''' with each value except the selected text: "575,314" minus 314 leaves "575". A prefix entered
    ''' twice leaves the collection entirely, while the list loses one row.
    ''' </summary>
    Private Sub RemoveExclusionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveExclusionButton.Click
        If AllowedAreaCodesList2.SelectedIndex = -1 Or ExclusionsList.SelectedIndex = -1 Then Exit Sub
        'Get exclusions
        Dim tempString, ss() As String
        If Not exclusions.Get(AllowedAreaCodesList2.SelectedItem) = Nothing Then
            ss = exclusions.Get(AllowedAreaCodesList2.SelectedItem).Split(",")
            exclusions.Remove(AllowedAreaCodesList2.SelectedItem)
            For Each tempString In ss
                If Not tempString = ExclusionsList.SelectedItem Then exclusions.Add(AllowedAreaCodesList2.SelectedItem, tempString)
            Next
            ExclusionsList.Items.Remove(ExclusionsList.SelectedItem)
            RemoveExclusionButton.Enabled = False
        End If
    End Sub

    Private Sub ExclusionsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExclusionsList.SelectedIndexChanged
        If Not ExclusionsList.SelectedIndex = -1 Then
            RemoveExclusionButton.Enabled = True
        End If
    End Sub
#End Region

#Region "Cost Tree Drawing"
    ''' <summary>
    ''' PopulateTree reuses these nodes on every call, detaching and re-adding the same instances. A
    ''' cost set on 800, 888, 866 or 877 with ModifyNodeButton therefore survives a rebuild; each
    ''' starts at cost 0.
    ''' </summary>
    Private topMostNode As New MyTreeNode(0, "", MyTreeNode.DataType.BASE)
    Private node800 As New MyTreeNode(0, "800", MyTreeNode.DataType.AREACODE)
    Private node888 As New MyTreeNode(0, "888", MyTreeNode.DataType.AREACODE)
    Private node866 As New MyTreeNode(0, "866", MyTreeNode.DataType.AREACODE)
    Private node877 As New MyTreeNode(0, "877", MyTreeNode.DataType.AREACODE)

    ''' <summary>
    ''' Updates the root cost if CostTree has a root, else builds a new BASE root. The prompt
    ''' defaults to 5, and a Cancel gives "" and so a cost of 0.
    ''' </summary>
    Private Sub SetDefaultCostButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDefaultCostButton.Click
        Dim tempData As String = InputBox("Set the default cost for any long distance phone call", "Default cost", "5")
        tempData = tempData.Replace(" ", "")
        If Not CostTree.Nodes.Count = 0 Then
            CType(CostTree.Nodes(0), MyTreeNode).cost = Val(tempData)
        Else
            Dim baseNode As New MyTreeNode(Val(tempData), "", MyTreeNode.DataType.BASE)
            CostTree.Nodes.Add(baseNode)
            ' Selecting the new root raises CostTree_AfterSelect, which enables the node buttons
            ' for it.
            CostTree.SelectedNode = CostTree.TopNode
        End If
    End Sub

    ''' <summary>
    ''' The cast is unchecked, so every node put in CostTree must be a MyTreeNode, as all adds here
    ''' are. The root takes area codes, area codes take prefixes, and prefixes take nothing. For a
    ''' prefix, the Remove label stays as the previous selection set it.
    ''' </summary>
    Private Sub CostTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles CostTree.AfterSelect
        Dim myNode As MyTreeNode = e.Node
        ModifyNodeButton.Enabled = True
        RemoveNodeButton.Enabled = True
        Select Case myNode.type
            Case MyTreeNode.DataType.AREACODE
                AddNodeButton.Enabled = True
                AddNodeButton.Text = "Add prefix"
                RemoveNodeButton.Text = "Remove prefix"
            Case MyTreeNode.DataType.BASE
                AddNodeButton.Enabled = True
                AddNodeButton.Text = "Add area code"
                RemoveNodeButton.Text = "Remove area code"
            Case MyTreeNode.DataType.PREFIX
                AddNodeButton.Enabled = False
        End Select
    End Sub

    Private Sub ModifyNodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyNodeButton.Click
        ' SelectedNode is set because this button is enabled only from CostTree_AfterSelect and is
        ' disabled after a removal.
        Dim node As MyTreeNode = CostTree.SelectedNode
        ' A Cancel leaves the cost as it was, and Val turns non-numeric text into 0.
        Dim tempData As String = InputBox("Please enter a new cost to be associated with this item.", "Enter new cost")
        tempData = tempData.Replace(" ", "")
        If tempData = "" Then Exit Sub
        node.cost = Val(tempData)
    End Sub

    Private Sub AddNodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNodeButton.Click
        ' Input is "code cost" split on single spaces, so "575 12" gives data 575 and cost 12. One
        ' part, a double space or a code not 3 long shows "Invalid." So does Cancel, whose empty
        ' string splits into one empty part.
        Dim node As MyTreeNode = CostTree.SelectedNode
        Select Case node.type
            Case MyTreeNode.DataType.AREACODE
                Dim tempData As String = InputBox("Please enter the prefix, followed by it's cost in cents. Example: 575 12", "Enter new prefix")
                tempData = Trim(tempData)
                Dim s() As String = tempData.Split(" ")
                If (Not s.GetLength(0) = 2 And Not s.GetLength(0) = 0) Or Not s(0).Length = 3 Then MsgBox("Invalid.") : Exit Sub
                If s.GetLength(0) = 2 Then
                    ' The new PREFIX goes under the selected area code, keeping the root → area
                    ' code → prefix shape that SaveSettings and DoSummary walk.
                    CostTree.SelectedNode.Nodes.Add(New MyTreeNode(Val(s(1)), s(0), MyTreeNode.DataType.PREFIX))
                    CostTree.SelectedNode.ExpandAll()
                End If
            Case MyTreeNode.DataType.BASE
                Dim tempData As String = InputBox("Please enter the area code, followed by it's cost in cents. Example: 636 6", "Enter new area code")
                tempData = Trim(tempData)
                Dim s() As String = tempData.Split(" ")
                If (Not s.GetLength(0) = 2 And Not s.GetLength(0) = 0) Or Not s(0).Length = 3 Then MsgBox("Invalid.") : Exit Sub
                If s.GetLength(0) = 2 Then
                    CostTree.SelectedNode.Nodes.Add(New MyTreeNode(Val(s(1)), s(0), MyTreeNode.DataType.AREACODE))
                    CostTree.SelectedNode.ExpandAll()
                End If
            Case MyTreeNode.DataType.PREFIX
                Exit Sub
        End Select
    End Sub

    Private Sub RemoveNodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveNodeButton.Click
        ' Removing the root takes every area code and prefix with it. SetDefaultCostButton is
        ' enabled so a new root can be made, and Button1 case 4 refuses to go on until then.
        If CType(CostTree.SelectedNode, MyTreeNode).type = MyTreeNode.DataType.BASE Then SetDefaultCostButton.Enabled = True
        CostTree.SelectedNode.Remove()
        ' The buttons stay off until CostTree_AfterSelect enables them for a new selection.
        AddNodeButton.Enabled = False
        RemoveNodeButton.Enabled = False
        ModifyNodeButton.Enabled = False
    End Sub

#End Region

#Region "Cycle through shit"
    ''' <summary>
    ''' Writes the account-code choice and the whole cost tree to My.Settings and saves. Callers run
    ''' it only when CostTree has a root, because Nodes(0) is read unchecked.
    ''' </summary>
    Private Sub SaveSettings()
        My.Settings.AccountCodes = YesAccountCodesRadioButton.Checked
        ' Saves from the root that CostTree holds now, which is a new node once the user has
        ' removed the base node and set a new default cost. Prefixes appear only in the second
        ' string.
        My.Settings.DefaultCost = CType(CostTree.Nodes(0), MyTreeNode).cost
        Dim areacode As MyTreeNode
        Dim prefix As MyTreeNode
        'Save Area codes and prefixes
        My.Settings.AreaCodeString = String.Empty
        My.Settings.AreaCodeAndPrefixString = String.Empty
        For Each areacode In CostTree.Nodes(0).Nodes
            ' Str puts a leading space before a non-negative number, which separates code and
            ' cost: area code 636 at 6 gives "636 6;", and its prefix 575 at 12 gives "636-575
            ' 12;". The 800-style nodes are saved too, e.g. "800 0;" when unchanged.
            My.Settings.AreaCodeString &= areacode.data & Str(areacode.cost) & ";"
            For Each prefix In areacode.Nodes
                My.Settings.AreaCodeAndPrefixString &= areacode.data & "-" & prefix.data & Str(prefix.cost) & ";"
            Next
        Next
        My.Settings.Save()
    End Sub
#End Region

#Region "Summary"
    Private Sub DoSummary()
        ' Rebuilds the text on every call, so returning to tab 7 shows current values. Only the
        ' title line, selected right after it is added, gets the large bold font.
        rtfbox.Text = ""
        addline("                    NBX Call Cost Auditor                 ")
        rtfbox.Select(0, rtfbox.TextLength)
        rtfbox.SelectionFont = New Font("Tahoma", 16, FontStyle.Bold)
        addline("")
        addline("NBX Call Cost Auditor Summary")
        addline("")
        addline("* NBX Information:")
        addline("NBX Address: " & Me.NetworkAddressTextBox.Text)
        addline("NBX Billing Password: " & Me.BillingPasswordTextBox.Text)
        addline("")
        If YesAccountCodesRadioButton.Checked Then
            addline("* You have chosen to track calls by account codes.")
        Else
            addline("* You have chosen to track calls by extension.")
        End If
        addline("")
        'EXCLUSIONS
        Dim areaCode As String
        Dim exclusion As String
        ' Local area codes come from the first list, and the prefixes still charged come from
        ' every key in exclusions.
        If AllowedAreaCodesList.Items.Count > 0 Then
            addline("* The following area codes will not be considered long distance:")
            For Each areaCode In AllowedAreaCodesList.Items
                addline("(" & areaCode & ") XXX-XXXX")
            Next
        End If
        addline("")
        If exclusions.Count > 0 Then
            addline("* However, the following Area Code/ Prefix combinations will still be processed as a long distance call even though the area code itself is normally local:")
            For Each areaCode In exclusions.Keys
                Dim ss As String() = exclusions.Get(areaCode).Split(",")
                For Each exclusion In ss
                    addline("(" & Trim(Str(areaCode)) & ") " & exclusion & "-XXXX")
                Next
            Next
        End If
        addline("")
        If YesFlatRateRadioButton.Checked = True Then
            ' With a flat rate only the typed rate is reported; the tree built by PopulateTree is
            ' not walked.
            addline("* You have chosen a flat minute rate at " & CostPerMinuteTextBox.Text & " cents a minute.")
        Else
            addline("* You have specified cost per area code and prefix.")
            'Default cost
            addline("The default rate is " & CType(CostTree.Nodes(0), MyTreeNode).cost & " cents a minute.")
            Dim overallNode As MyTreeNode
            Dim prefixNode As MyTreeNode
            For Each overallNode In CostTree.Nodes(0).Nodes
                addline(" Area code (" & overallNode.data & ") XXX-XXXX" & " costs " & overallNode.cost & " cents a minute, unless excluded per local call rules.")
                For Each prefixNode In overallNode.Nodes
                    addline("  Prefix (" & overallNode.data & ") " & prefixNode.data & "-XXXX " & " costs " & prefixNode.cost & " cents a minute.")
                Next
            Next
        End If
        ' Puts the caret at the start with no text selected.
        rtfbox.Select(0, 0)
    End Sub
#End Region

#Region "USEFUL ROOT NODE STUFF AND STUFF"
    ''' <summary>
    ''' Rebuilds CostTree: a root at the typed default, the four 800-style nodes, then one node per
    ''' area code in AllowedAreaCodesList2 at cost 0, with its prefixes beneath at the default cost.
    ''' With default 5 and "636" mapped to "575,314", this gives 636 (0) with children 575 (5) and
    ''' 314 (5).
    ''' </summary>
    Private Sub PopulateTree()
        ' This leaves tab 4 selected; callers that skip the cost tab set SelectedIndex again
        ' afterward, as the flat-rate paths do with 5.
        TabControl1.SelectedIndex = 4 'To prevent windows stupid error
        CostTree.Nodes.Clear()
        ' The shared nodes must be detached before re-adding, since a TreeNode already in a tree
        ' cannot be added again.
        topMostNode.Nodes.Clear()
        topMostNode.cost = Val(CostPerMinuteTextBox.Text)
        topMostNode.data = ""
        CostTree.Nodes.Add(topMostNode)
        'Populate some overarching defaults
        topMostNode.Nodes.Add(node800)
        topMostNode.Nodes.Add(node888)
        topMostNode.Nodes.Add(node866)
        topMostNode.Nodes.Add(node877)
        Dim areacode As String
        Dim exclusionprefix As String
        ' AllowedAreaCodesList2 is empty when case 2 had no area codes, leaving only the root and
        ' the 800-style nodes.
        For Each areacode In AllowedAreaCodesList2.Items
            Dim node As New MyTreeNode(0, areacode, MyTreeNode.DataType.AREACODE)
            topMostNode.Nodes.Add(node)
            If exclusions.Get(areacode) <> Nothing Then
                Dim ss As String() = exclusions.Get(areacode).Split(",")
                For Each exclusionprefix In ss
                    Dim inode As New MyTreeNode(Val(CostPerMinuteTextBox.Text), exclusionprefix, MyTreeNode.DataType.PREFIX)
                    node.Nodes.Add(inode)
                Next
            End If
        Next
        CostTree.TopNode.ExpandAll()
    End Sub

    Private Sub addline(Optional ByVal theText As String = "")
        rtfbox.AppendText(theText & vbCrLf)
    End Sub

    ''' <summary>
    ''' Prints rtfbox through PrintDocument1; any exception from Print shows the same message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            Try
                PrintDocument1.Print()
            Catch
                MsgBox("Error: Server unavailable!", MsgBoxStyle.Critical, "ERROR")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Index into rtfbox's text where the next page starts. It carries over between PrintPage calls
    ''' of one job and is reset at BeginPrint so a second print starts at the top.
    ''' </summary>
    Private m_nFirstCharOnPage As Integer
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        m_nFirstCharOnPage = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' FormatRange gets this page's event args and the range from the current index to the end.
        ' Its return value becomes the next start, and pages continue while that value is below
        ' TextLength.
        m_nFirstCharOnPage = rtfbox.FormatRange(False, e, m_nFirstCharOnPage, rtfbox.TextLength)
        If m_nFirstCharOnPage < rtfbox.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' EndPrint runs once per job, after the last page.
        rtfbox.FormatRangeDone()
    End Sub

#End Region

    ''' <summary>
    ''' Fires on every SelectedIndex change, including the intermediate ones in Button2_Click and
    ''' PopulateTree. On tab 5 a saved admin password fills only the confirm box, so AdminPassBox1
    ''' must match it to pass the check in Button1_Click.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 5 Then
            If My.Settings.AdminPassword <> "" Then AdminPassBox2.Text = My.Settings.AdminPassword
        End If
    End Sub
End Class
