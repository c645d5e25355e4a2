Imports CallCostAuditor.My
Imports SollaRio

''' <summary>
''' Walks FormWizard through its steps with Button1. Input and message boxes are answered by the
''' Answer helpers, and the tests check the cost tree, the settings saved and the printed summary.
''' </summary>
Public Class WizardTests
    ''' <summary>
    ''' Shows the wizard and takes it to the prefix step: by extension, per location at a
    ''' default of 10 cents, with 636 as the local area code.
    ''' </summary>
    Private Sub ToPrefixStepWithLocalAreaCode636(ByVal wizard As FormWizard)
        ' Show rather than ShowDialog keeps control with the test. Each Button1 press moves on one
        ' step.
        wizard.Show()
        wizard.NoAccountCodesRadioButton.Checked = True
        wizard.Button1.PerformClick()
        wizard.NoFlatRateRadioButton.Checked = True
        wizard.CostPerMinuteTextBox.Text = "10"
        wizard.Button1.PerformClick()
        ' The input box opened by AddAreaCodeButton is filled in and confirmed by Typing.
        Answer(Sub() wizard.AddAreaCodeButton.PerformClick(), Typing("636"))
        wizard.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub FirstStartOpensTheWizardWithItsHelpText()
        UseCosts(False)
        ' With IsSetup cleared, MainForm_Load calls ShowWizard. The wizard is modal, so Answer
        ' receives it while form.Show runs.
        MySettings.Default.IsSetup = False
        Dim help As New List(Of String)
        Using form As New MainForm
            Answer(Sub() form.Show(), Sub(f)
                                          Dim wizard As FormWizard = CType(f, FormWizard)
                                          help.AddRange({wizard.Label4, wizard.Label6, wizard.Label7, wizard.Label20, wizard.Label22, wizard.Label27, wizard.Label33}.Select(Function(l) l.Text))
                                          wizard.Close()
                                      End Sub)
        End Using
        Assert.Equal(7, help.Count)
        Assert.All(help, Sub(text) Assert.NotEmpty(text))
    End Sub

    <Fact>
    Public Sub CostsPerLocationAreSavedSummarizedAndPrinted()
        UseCosts(False)
        ' The saved lists are emptied so that the tree holds only what this run builds.
        MySettings.Default.AreaCodeString = ""
        MySettings.Default.AreaCodeAndPrefixString = ""
        MySettings.Default.IsSetup = False
        Using wizard As New FormWizard
            ToPrefixStepWithLocalAreaCode636(wizard)
            wizard.AllowedAreaCodesList2.SelectedIndex = 0
            Answer(Sub() wizard.AddExclusionButton.PerformClick(), Typing("575"))
            wizard.Button1.PerformClick()

            Dim tree As TreeView = wizard.CostTree
            ' Under the Default root come the four toll-free codes and then 636 at index 4, the
            ' order saved at the end of the step.
            Dim local As TreeNode = tree.Nodes(0).Nodes(4)
            ' The prefix starts at the default of 10. MyTreeNode's cost setter writes "data: cost
            ' cents", with "Default" for the BASE node.
            Assert.Equal({"Default: 10 cents", "800: 0 cents", "636: 0 cents", "575: 10 cents"}, {tree.Nodes(0).Text, tree.Nodes(0).Nodes(0).Text, local.Text, local.Nodes(0).Text})
            tree.SelectedNode = local.Nodes(0)
            ' Setting the new cost through the cost setter also rewrites the node's text.
            Answer(Sub() wizard.ModifyNodeButton.PerformClick(), Typing("12"))
            Assert.Equal("575: 12 cents", local.Nodes(0).Text)
            tree.SelectedNode = tree.Nodes(0)
            Dim messages As New List(Of String)
            Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing("212 8"))
            ' "63 6" has a two-digit area code. It is refused with an "Invalid." box, which
            ' Reading records and closes.
            Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing("63 6"), Reading(messages))
            Assert.Equal({"Invalid."}, messages)
            Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing("313 5"))
            ' 313 was added as the root's seventh child. A 444 prefix is then added under it and
            ' under 636, and both 444 entries go again when local.Nodes(1) and the 313 node are
            ' removed.
            Dim removed As TreeNode = tree.Nodes(0).Nodes(6)
            tree.SelectedNode = removed
            Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing("444 9"))
            tree.SelectedNode = local
            Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing("444 9"))
            tree.SelectedNode = local.Nodes(1)
            wizard.RemoveNodeButton.PerformClick()
            tree.SelectedNode = removed
            wizard.RemoveNodeButton.PerformClick()
            ' Six area codes remain (the four toll-free codes, 636 and 212), and 636 keeps only
            ' its 575 prefix.
            Assert.Equal({6, 1}, {tree.Nodes(0).Nodes.Count, local.Nodes.Count})
            wizard.Button1.PerformClick()
            ' The area codes are saved in tree order as "code cost;". Prefixes are saved as
            ' "area-prefix cost;", the form FindCost reads.
            Assert.Equal("800 0;888 0;866 0;877 0;636 0;212 8;", MySettings.Default.AreaCodeString)
            Assert.Equal("636-575 12;", MySettings.Default.AreaCodeAndPrefixString)
            ' The connection step suggests the address at which the local server answers
            ' discovery.
            Assert.Equal("Suggested address: " & Address, wizard.Label28.Text)

            wizard.AdminPassBox1.Text = "1111"
            wizard.AdminPassBox2.Text = "1111"
            ' A wrong administrator password keeps the wizard on this step with the message box.
            ' The message is messages(1) because "Invalid." came first.
            Answer(Sub() wizard.Button1.PerformClick(), Reading(messages))
            Assert.Equal("Cannot communicate with NBX. Verify all information is correct", messages(1))
            wizard.AdminPassBox1.Text = AdminPassword
            wizard.AdminPassBox2.Text = AdminPassword
            wizard.Button1.PerformClick()
            ' The directory list pads last and first names to 20 characters each: "Smith" plus 15
            ' spaces and "Ann" plus 17.
            Assert.Equal("Smith" & Space(15) & "Ann" & Space(17) & "101", wizard.ListBox1.Items(0))
            wizard.Button1.PerformClick()
            Assert.Contains(" Area code (212) XXX-XXXX costs 8 cents a minute", wizard.rtfbox.Text)
            Assert.Contains("  Prefix (636) 575-XXXX  costs 12 cents a minute.", wizard.rtfbox.Text)
            Assert.DoesNotContain("444", wizard.rtfbox.Text)
            ' The summary for these few codes prints on one page.
            Assert.Equal(1, PreviewPages(wizard.PrintDocument1))
            wizard.Button1.PerformClick()
        End Using
        ' Finishing the last step leaves IsSetup set.
        Assert.True(MySettings.Default.IsSetup)
    End Sub

    <Fact>
    Public Sub FlatRateWithoutLocalAreaCodesIsSavedAndSummarizedOnEveryRun()
        UseCosts(False)
        ' DefaultCost starts at 0, so reading 10 afterwards shows that the wizard saved it.
        MySettings.Default.DefaultCost = 0
        ' Two runs check that the summary is produced each time the wizard is completed.
        For run As Integer = 1 To 2
            Using wizard As New FormWizard
                wizard.Show()
                wizard.YesAccountCodesRadioButton.Checked = True
                wizard.Button1.PerformClick()
                wizard.YesFlatRateRadioButton.Checked = True
                wizard.CostPerMinuteTextBox.Text = "10"
                wizard.Button1.PerformClick()
                ' With a flat rate, Button1 asks a Yes/No question. Answering Yes jumps to tab
                ' index 5.
                Answer(Sub() wizard.Button1.PerformClick(), Reading(New List(Of String), "Yes"))
                Assert.Equal(5, wizard.TabControl1.SelectedIndex)
                wizard.Button1.PerformClick()
                wizard.Button1.PerformClick()
                Assert.Contains("* You have chosen a flat minute rate at 10 cents a minute.", wizard.rtfbox.Text)
            End Using
        Next
        Assert.True(MySettings.Default.AccountCodes)
        Assert.Equal(10.0, MySettings.Default.DefaultCost)
        ' A 636 number now costs the flat 10 rather than the 0 that UseCosts gave 636, so the
        ' saved lists no longer price it.
        Assert.Equal(10.0, MyProject.Forms.MainForm.GetCallCost(New NBX.CallDataType With {.PartyCalled = "16365551111"}))
    End Sub

    <Fact>
    Public Sub CostStepEditsAreWhatIsSavedAndSummarized()
        UseCosts(False)
        Using wizard As New FormWizard
            ToPrefixStepWithLocalAreaCode636(wizard)
            ' Button2 steps back to the area code list, where the local code 636 is then removed.
            wizard.Button2.PerformClick()
            wizard.AllowedAreaCodesList.SelectedIndex = 0
            wizard.RemoveAreaCodeButton.PerformClick()
            Answer(Sub() wizard.Button1.PerformClick(), Reading(New List(Of String), "Yes"))
            Dim tree As TreeView = wizard.CostTree
            ' Without a local area code, the root holds only the four toll-free codes.
            Assert.Equal(4, tree.Nodes(0).Nodes.Count)

            tree.SelectedNode = tree.Nodes(0).Nodes(0)
            ' Cancel in the modify box leaves the node's cost and text unchanged.
            Answer(Sub() wizard.ModifyNodeButton.PerformClick(), Sub(f) Press(f, "Cancel"))
            Assert.Equal("800: 0 cents", tree.Nodes(0).Nodes(0).Text)
            tree.SelectedNode = tree.Nodes(0)
            ' The root stays after this, as the adds below still go under Nodes(0).
            wizard.RemoveNodeButton.PerformClick()
            Answer(Sub() wizard.SetDefaultCostButton.PerformClick(), Typing("7"))
            ' Twelve area codes at 8 cents make the tree scroll, so after EnsureVisible the top
            ' node is no longer the root.
            For code As Integer = 201 To 212
                Answer(Sub() wizard.AddNodeButton.PerformClick(), Typing(code & " 8"))
            Next
            tree.Nodes(0).LastNode.EnsureVisible()
            Assert.NotSame(tree.Nodes(0), tree.TopNode)
            wizard.Button1.PerformClick()
            Assert.Equal(7.0, MySettings.Default.DefaultCost)
            ' The added codes are saved ahead of the toll-free ones, "201 8;" first.
            Assert.StartsWith("201 8;202 8;", MySettings.Default.AreaCodeString)

            wizard.Button1.PerformClick()
            wizard.Button1.PerformClick()
            ' The summary gives the default rate first, then the area codes in saved order.
            Assert.Contains("The default rate is 7 cents a minute." & vbCrLf & " Area code (201) XXX-XXXX costs 8", wizard.rtfbox.Text)
        End Using
    End Sub
End Class
