<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormWizard))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageAskCodes = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.YesAccountCodesRadioButton = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.NoAccountCodesRadioButton = New System.Windows.Forms.RadioButton
        Me.TabPageAskCost = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.CostPerMinuteTextBox = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.YesFlatRateRadioButton = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.NoFlatRateRadioButton = New System.Windows.Forms.RadioButton
        Me.TabPageAskAreas = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.RemoveAreaCodeButton = New System.Windows.Forms.Button
        Me.AddAreaCodeButton = New System.Windows.Forms.Button
        Me.AllowedAreaCodesList = New System.Windows.Forms.ListBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPageAskInclusions = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.RemoveExclusionButton = New System.Windows.Forms.Button
        Me.AddExclusionButton = New System.Windows.Forms.Button
        Me.ExclusionsList = New System.Windows.Forms.ListBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.AllowedAreaCodesList2 = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabPageAskPricing = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ModifyNodeButton = New System.Windows.Forms.Button
        Me.AddNodeButton = New System.Windows.Forms.Button
        Me.RemoveNodeButton = New System.Windows.Forms.Button
        Me.SetDefaultCostButton = New System.Windows.Forms.Button
        Me.CostTree = New System.Windows.Forms.TreeView
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPageNBXSettings = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.AdminPassBox2 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPageUserList = New System.Windows.Forms.TabPage
        Me.labelAccountCodes = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPageSummarize = New System.Windows.Forms.TabPage
        Me.rtfbox = New SollaRio.PrintStuff.RichTextBoxEx
        Me.Label23 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.AdminPassBox1 = New System.Windows.Forms.TextBox
        Me.BillingPasswordTextBox = New System.Windows.Forms.TextBox
        Me.NetworkAddressTextBox = New System.Windows.Forms.TextBox
        Me.TabControl1.SuspendLayout()
        Me.TabPageAskCodes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageAskCost.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPageAskAreas.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPageAskInclusions.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPageAskPricing.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPageNBXSettings.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPageUserList.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPageSummarize.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPageAskCodes)
        Me.TabControl1.Controls.Add(Me.TabPageAskCost)
        Me.TabControl1.Controls.Add(Me.TabPageAskAreas)
        Me.TabControl1.Controls.Add(Me.TabPageAskInclusions)
        Me.TabControl1.Controls.Add(Me.TabPageAskPricing)
        Me.TabControl1.Controls.Add(Me.TabPageNBXSettings)
        Me.TabControl1.Controls.Add(Me.TabPageUserList)
        Me.TabControl1.Controls.Add(Me.TabPageSummarize)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(-1, -1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(483, 364)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageAskCodes
        '
        Me.TabPageAskCodes.Controls.Add(Me.GroupBox1)
        Me.TabPageAskCodes.Controls.Add(Me.YesAccountCodesRadioButton)
        Me.TabPageAskCodes.Controls.Add(Me.Label1)
        Me.TabPageAskCodes.Controls.Add(Me.NoAccountCodesRadioButton)
        Me.TabPageAskCodes.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAskCodes.Name = "TabPageAskCodes"
        Me.TabPageAskCodes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAskCodes.Size = New System.Drawing.Size(475, 338)
        Me.TabPageAskCodes.TabIndex = 0
        Me.TabPageAskCodes.Text = "TabPage0"
        Me.TabPageAskCodes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "What are account codes?"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(421, 80)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'YesAccountCodesRadioButton
        '
        Me.YesAccountCodesRadioButton.AutoSize = True
        Me.YesAccountCodesRadioButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesAccountCodesRadioButton.Location = New System.Drawing.Point(123, 89)
        Me.YesAccountCodesRadioButton.Name = "YesAccountCodesRadioButton"
        Me.YesAccountCodesRadioButton.Size = New System.Drawing.Size(179, 20)
        Me.YesAccountCodesRadioButton.TabIndex = 1
        Me.YesAccountCodesRadioButton.Text = "Audit by account codes"
        Me.YesAccountCodesRadioButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(445, 56)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Do you wish to audit calls by extension or account code?"
        '
        'NoAccountCodesRadioButton
        '
        Me.NoAccountCodesRadioButton.AutoSize = True
        Me.NoAccountCodesRadioButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoAccountCodesRadioButton.Location = New System.Drawing.Point(123, 115)
        Me.NoAccountCodesRadioButton.Name = "NoAccountCodesRadioButton"
        Me.NoAccountCodesRadioButton.Size = New System.Drawing.Size(185, 18)
        Me.NoAccountCodesRadioButton.TabIndex = 3
        Me.NoAccountCodesRadioButton.Text = "Audit by phone extension"
        Me.NoAccountCodesRadioButton.UseVisualStyleBackColor = True
        '
        'TabPageAskCost
        '
        Me.TabPageAskCost.Controls.Add(Me.Label19)
        Me.TabPageAskCost.Controls.Add(Me.CostPerMinuteTextBox)
        Me.TabPageAskCost.Controls.Add(Me.Label18)
        Me.TabPageAskCost.Controls.Add(Me.Label5)
        Me.TabPageAskCost.Controls.Add(Me.GroupBox2)
        Me.TabPageAskCost.Controls.Add(Me.Label8)
        Me.TabPageAskCost.Controls.Add(Me.YesFlatRateRadioButton)
        Me.TabPageAskCost.Controls.Add(Me.Label9)
        Me.TabPageAskCost.Controls.Add(Me.NoFlatRateRadioButton)
        Me.TabPageAskCost.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAskCost.Name = "TabPageAskCost"
        Me.TabPageAskCost.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAskCost.Size = New System.Drawing.Size(475, 338)
        Me.TabPageAskCost.TabIndex = 1
        Me.TabPageAskCost.Text = "TabPage1"
        Me.TabPageAskCost.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(299, 165)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 14)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "cents."
        '
        'CostPerMinuteTextBox
        '
        Me.CostPerMinuteTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CostPerMinuteTextBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostPerMinuteTextBox.Location = New System.Drawing.Point(262, 163)
        Me.CostPerMinuteTextBox.Name = "CostPerMinuteTextBox"
        Me.CostPerMinuteTextBox.Size = New System.Drawing.Size(31, 22)
        Me.CostPerMinuteTextBox.TabIndex = 13
        Me.CostPerMinuteTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(120, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(141, 14)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Default cost per minute:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(170, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "all calls are billed at a flat rate."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "What does this mean?"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(421, 80)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(162, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "cost varies by location."
        '
        'YesFlatRateRadioButton
        '
        Me.YesFlatRateRadioButton.AutoSize = True
        Me.YesFlatRateRadioButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YesFlatRateRadioButton.Location = New System.Drawing.Point(123, 113)
        Me.YesFlatRateRadioButton.Name = "YesFlatRateRadioButton"
        Me.YesFlatRateRadioButton.Size = New System.Drawing.Size(54, 20)
        Me.YesFlatRateRadioButton.TabIndex = 7
        Me.YesFlatRateRadioButton.Text = "Yes,"
        Me.YesFlatRateRadioButton.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(438, 62)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Are all calls the same cost, or does cost differ by location?"
        '
        'NoFlatRateRadioButton
        '
        Me.NoFlatRateRadioButton.AutoSize = True
        Me.NoFlatRateRadioButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoFlatRateRadioButton.Location = New System.Drawing.Point(123, 89)
        Me.NoFlatRateRadioButton.Name = "NoFlatRateRadioButton"
        Me.NoFlatRateRadioButton.Size = New System.Drawing.Size(45, 18)
        Me.NoFlatRateRadioButton.TabIndex = 9
        Me.NoFlatRateRadioButton.Text = "No,"
        Me.NoFlatRateRadioButton.UseVisualStyleBackColor = True
        '
        'TabPageAskAreas
        '
        Me.TabPageAskAreas.Controls.Add(Me.GroupBox3)
        Me.TabPageAskAreas.Controls.Add(Me.RemoveAreaCodeButton)
        Me.TabPageAskAreas.Controls.Add(Me.AddAreaCodeButton)
        Me.TabPageAskAreas.Controls.Add(Me.AllowedAreaCodesList)
        Me.TabPageAskAreas.Controls.Add(Me.Label11)
        Me.TabPageAskAreas.Controls.Add(Me.Label10)
        Me.TabPageAskAreas.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAskAreas.Name = "TabPageAskAreas"
        Me.TabPageAskAreas.Size = New System.Drawing.Size(475, 338)
        Me.TabPageAskAreas.TabIndex = 2
        Me.TabPageAskAreas.Text = "TabPage2"
        Me.TabPageAskAreas.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "What does this mean?"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(27, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(262, 14)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "You will be able to specify those in a moment."
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 54)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(407, 30)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "What if I have prefixes in my area code that are considered long distance?"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(406, 36)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Some area codes are local to you. Enter them here, and they will not be charged."
        '
        'RemoveAreaCodeButton
        '
        Me.RemoveAreaCodeButton.Enabled = False
        Me.RemoveAreaCodeButton.Location = New System.Drawing.Point(281, 112)
        Me.RemoveAreaCodeButton.Name = "RemoveAreaCodeButton"
        Me.RemoveAreaCodeButton.Size = New System.Drawing.Size(58, 22)
        Me.RemoveAreaCodeButton.TabIndex = 11
        Me.RemoveAreaCodeButton.Text = "Remove"
        Me.RemoveAreaCodeButton.UseVisualStyleBackColor = True
        '
        'AddAreaCodeButton
        '
        Me.AddAreaCodeButton.Location = New System.Drawing.Point(281, 81)
        Me.AddAreaCodeButton.Name = "AddAreaCodeButton"
        Me.AddAreaCodeButton.Size = New System.Drawing.Size(58, 22)
        Me.AddAreaCodeButton.TabIndex = 10
        Me.AddAreaCodeButton.Text = "Add"
        Me.AddAreaCodeButton.UseVisualStyleBackColor = True
        '
        'AllowedAreaCodesList
        '
        Me.AllowedAreaCodesList.FormattingEnabled = True
        Me.AllowedAreaCodesList.Location = New System.Drawing.Point(222, 81)
        Me.AllowedAreaCodesList.Name = "AllowedAreaCodesList"
        Me.AllowedAreaCodesList.Size = New System.Drawing.Size(53, 82)
        Me.AllowedAreaCodesList.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(219, 14)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Please consider these area codes local:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(438, 30)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "What areas codes are not long distance?"
        '
        'TabPageAskInclusions
        '
        Me.TabPageAskInclusions.Controls.Add(Me.GroupBox4)
        Me.TabPageAskInclusions.Controls.Add(Me.RemoveExclusionButton)
        Me.TabPageAskInclusions.Controls.Add(Me.AddExclusionButton)
        Me.TabPageAskInclusions.Controls.Add(Me.ExclusionsList)
        Me.TabPageAskInclusions.Controls.Add(Me.Label17)
        Me.TabPageAskInclusions.Controls.Add(Me.Label16)
        Me.TabPageAskInclusions.Controls.Add(Me.AllowedAreaCodesList2)
        Me.TabPageAskInclusions.Controls.Add(Me.Label12)
        Me.TabPageAskInclusions.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAskInclusions.Name = "TabPageAskInclusions"
        Me.TabPageAskInclusions.Size = New System.Drawing.Size(475, 338)
        Me.TabPageAskInclusions.TabIndex = 3
        Me.TabPageAskInclusions.Text = "TabPage3"
        Me.TabPageAskInclusions.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "What does this mean?"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(421, 80)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'RemoveExclusionButton
        '
        Me.RemoveExclusionButton.Enabled = False
        Me.RemoveExclusionButton.Location = New System.Drawing.Point(404, 141)
        Me.RemoveExclusionButton.Name = "RemoveExclusionButton"
        Me.RemoveExclusionButton.Size = New System.Drawing.Size(58, 22)
        Me.RemoveExclusionButton.TabIndex = 14
        Me.RemoveExclusionButton.Text = "Remove"
        Me.RemoveExclusionButton.UseVisualStyleBackColor = True
        '
        'AddExclusionButton
        '
        Me.AddExclusionButton.Enabled = False
        Me.AddExclusionButton.Location = New System.Drawing.Point(404, 110)
        Me.AddExclusionButton.Name = "AddExclusionButton"
        Me.AddExclusionButton.Size = New System.Drawing.Size(58, 22)
        Me.AddExclusionButton.TabIndex = 13
        Me.AddExclusionButton.Text = "Add"
        Me.AddExclusionButton.UseVisualStyleBackColor = True
        '
        'ExclusionsList
        '
        Me.ExclusionsList.FormattingEnabled = True
        Me.ExclusionsList.Location = New System.Drawing.Point(347, 110)
        Me.ExclusionsList.Name = "ExclusionsList"
        Me.ExclusionsList.Size = New System.Drawing.Size(53, 82)
        Me.ExclusionsList.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(243, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(98, 53)
        Me.Label17.TabIndex = 11
        Me.Label17.Tag = ""
        Me.Label17.Text = "Enter exclusions for selected area code here:"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(21, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 54)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Please select an area code with a long distance exclusion:"
        '
        'AllowedAreaCodesList2
        '
        Me.AllowedAreaCodesList2.FormattingEnabled = True
        Me.AllowedAreaCodesList2.Location = New System.Drawing.Point(153, 110)
        Me.AllowedAreaCodesList2.Name = "AllowedAreaCodesList2"
        Me.AllowedAreaCodesList2.Size = New System.Drawing.Size(53, 82)
        Me.AllowedAreaCodesList2.Sorted = True
        Me.AllowedAreaCodesList2.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(443, 55)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Please enter prefix exceptions to local area codes that are long distance."
        '
        'TabPageAskPricing
        '
        Me.TabPageAskPricing.Controls.Add(Me.GroupBox5)
        Me.TabPageAskPricing.Controls.Add(Me.ModifyNodeButton)
        Me.TabPageAskPricing.Controls.Add(Me.AddNodeButton)
        Me.TabPageAskPricing.Controls.Add(Me.RemoveNodeButton)
        Me.TabPageAskPricing.Controls.Add(Me.SetDefaultCostButton)
        Me.TabPageAskPricing.Controls.Add(Me.CostTree)
        Me.TabPageAskPricing.Controls.Add(Me.Label21)
        Me.TabPageAskPricing.Location = New System.Drawing.Point(4, 4)
        Me.TabPageAskPricing.Name = "TabPageAskPricing"
        Me.TabPageAskPricing.Size = New System.Drawing.Size(475, 338)
        Me.TabPageAskPricing.TabIndex = 4
        Me.TabPageAskPricing.Text = "TabPage4"
        Me.TabPageAskPricing.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox5.TabIndex = 17
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "How does this work?"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(421, 80)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = resources.GetString("Label22.Text")
        '
        'ModifyNodeButton
        '
        Me.ModifyNodeButton.Enabled = False
        Me.ModifyNodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ModifyNodeButton.Location = New System.Drawing.Point(281, 172)
        Me.ModifyNodeButton.Name = "ModifyNodeButton"
        Me.ModifyNodeButton.Size = New System.Drawing.Size(161, 29)
        Me.ModifyNodeButton.TabIndex = 16
        Me.ModifyNodeButton.Text = "Modify Cost"
        Me.ModifyNodeButton.UseVisualStyleBackColor = True
        '
        'AddNodeButton
        '
        Me.AddNodeButton.Enabled = False
        Me.AddNodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.AddNodeButton.Location = New System.Drawing.Point(281, 102)
        Me.AddNodeButton.Name = "AddNodeButton"
        Me.AddNodeButton.Size = New System.Drawing.Size(161, 29)
        Me.AddNodeButton.TabIndex = 15
        Me.AddNodeButton.Text = "Add area code"
        Me.AddNodeButton.UseVisualStyleBackColor = True
        '
        'RemoveNodeButton
        '
        Me.RemoveNodeButton.Enabled = False
        Me.RemoveNodeButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RemoveNodeButton.Location = New System.Drawing.Point(281, 137)
        Me.RemoveNodeButton.Name = "RemoveNodeButton"
        Me.RemoveNodeButton.Size = New System.Drawing.Size(161, 29)
        Me.RemoveNodeButton.TabIndex = 14
        Me.RemoveNodeButton.Text = "Remove area code"
        Me.RemoveNodeButton.UseVisualStyleBackColor = True
        '
        'SetDefaultCostButton
        '
        Me.SetDefaultCostButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SetDefaultCostButton.Location = New System.Drawing.Point(281, 57)
        Me.SetDefaultCostButton.Name = "SetDefaultCostButton"
        Me.SetDefaultCostButton.Size = New System.Drawing.Size(161, 29)
        Me.SetDefaultCostButton.TabIndex = 13
        Me.SetDefaultCostButton.Text = "Set Default Cost"
        Me.SetDefaultCostButton.UseVisualStyleBackColor = True
        '
        'CostTree
        '
        Me.CostTree.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CostTree.Location = New System.Drawing.Point(24, 57)
        Me.CostTree.Name = "CostTree"
        Me.CostTree.Size = New System.Drawing.Size(251, 144)
        Me.CostTree.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(19, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(196, 36)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Please enter costs."
        '
        'TabPageNBXSettings
        '
        Me.TabPageNBXSettings.Controls.Add(Me.Label31)
        Me.TabPageNBXSettings.Controls.Add(Me.AdminPassBox2)
        Me.TabPageNBXSettings.Controls.Add(Me.AdminPassBox1)
        Me.TabPageNBXSettings.Controls.Add(Me.Label30)
        Me.TabPageNBXSettings.Controls.Add(Me.Label29)
        Me.TabPageNBXSettings.Controls.Add(Me.Label28)
        Me.TabPageNBXSettings.Controls.Add(Me.GroupBox6)
        Me.TabPageNBXSettings.Controls.Add(Me.Label26)
        Me.TabPageNBXSettings.Controls.Add(Me.Label25)
        Me.TabPageNBXSettings.Controls.Add(Me.BillingPasswordTextBox)
        Me.TabPageNBXSettings.Controls.Add(Me.NetworkAddressTextBox)
        Me.TabPageNBXSettings.Controls.Add(Me.Label24)
        Me.TabPageNBXSettings.Location = New System.Drawing.Point(4, 4)
        Me.TabPageNBXSettings.Name = "TabPageNBXSettings"
        Me.TabPageNBXSettings.Size = New System.Drawing.Size(475, 338)
        Me.TabPageNBXSettings.TabIndex = 6
        Me.TabPageNBXSettings.Text = "TabPage5"
        Me.TabPageNBXSettings.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(9, 185)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(146, 14)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Re-enter admin password"
        '
        'AdminPassBox2
        '
        Me.AdminPassBox2.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPassBox2.Location = New System.Drawing.Point(161, 185)
        Me.AdminPassBox2.Name = "AdminPassBox2"
        Me.AdminPassBox2.Size = New System.Drawing.Size(185, 18)
        Me.AdminPassBox2.TabIndex = 23
        Me.AdminPassBox2.UseSystemPasswordChar = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(21, 162)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(134, 14)
        Me.Label30.TabIndex = 21
        Me.Label30.Text = "Administrator Password"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(116, 132)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(194, 13)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = "* The default from the factory is '0000'"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(106, 87)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 13)
        Me.Label28.TabIndex = 19
        Me.Label28.Tag = ""
        Me.Label28.Text = "Suggested address: "
        Me.Label28.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox6.TabIndex = 18
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "What does this mean?"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(421, 96)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(93, 110)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 14)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "Billing Password"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(93, 65)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 14)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "NBX IP Address"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(19, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(404, 36)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Please tell me about your NBX."
        '
        'TabPageUserList
        '
        Me.TabPageUserList.Controls.Add(Me.labelAccountCodes)
        Me.TabPageUserList.Controls.Add(Me.ListBox2)
        Me.TabPageUserList.Controls.Add(Me.ListBox1)
        Me.TabPageUserList.Controls.Add(Me.GroupBox7)
        Me.TabPageUserList.Controls.Add(Me.Label32)
        Me.TabPageUserList.Location = New System.Drawing.Point(4, 4)
        Me.TabPageUserList.Name = "TabPageUserList"
        Me.TabPageUserList.Size = New System.Drawing.Size(475, 338)
        Me.TabPageUserList.TabIndex = 7
        Me.TabPageUserList.Text = "TabPage6"
        Me.TabPageUserList.UseVisualStyleBackColor = True
        '
        'labelAccountCodes
        '
        Me.labelAccountCodes.AutoSize = True
        Me.labelAccountCodes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAccountCodes.Location = New System.Drawing.Point(363, 59)
        Me.labelAccountCodes.Name = "labelAccountCodes"
        Me.labelAccountCodes.Size = New System.Drawing.Size(105, 16)
        Me.labelAccountCodes.TabIndex = 22
        Me.labelAccountCodes.Text = "Account Codes"
        Me.labelAccountCodes.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 14
        Me.ListBox2.Location = New System.Drawing.Point(357, 83)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(107, 116)
        Me.ListBox2.TabIndex = 21
        Me.ListBox2.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(6, 55)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(345, 144)
        Me.ListBox1.TabIndex = 20
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(9, 207)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(439, 117)
        Me.GroupBox7.TabIndex = 19
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "What does this mean?"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(12, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(421, 96)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(19, 18)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(404, 36)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "Please verify your directory."
        '
        'TabPageSummarize
        '
        Me.TabPageSummarize.Controls.Add(Me.rtfbox)
        Me.TabPageSummarize.Controls.Add(Me.Label23)
        Me.TabPageSummarize.Location = New System.Drawing.Point(4, 4)
        Me.TabPageSummarize.Name = "TabPageSummarize"
        Me.TabPageSummarize.Size = New System.Drawing.Size(475, 338)
        Me.TabPageSummarize.TabIndex = 5
        Me.TabPageSummarize.Text = "TabPage7"
        Me.TabPageSummarize.UseVisualStyleBackColor = True
        '
        'rtfbox
        '
        Me.rtfbox.Location = New System.Drawing.Point(9, 47)
        Me.rtfbox.Name = "rtfbox"
        Me.rtfbox.Size = New System.Drawing.Size(447, 266)
        Me.rtfbox.TabIndex = 11
        Me.rtfbox.Text = ""
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(19, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(196, 36)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Summary"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(0, 340)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(482, 47)
        Me.Panel1.TabIndex = 6
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(260, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(69, 33)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Print"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(406, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 33)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Next"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(9, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(69, 33)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(333, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(69, 33)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Back"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(421, 80)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'AdminPassBox1
        '
        Me.AdminPassBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdminPassword", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.AdminPassBox1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPassBox1.Location = New System.Drawing.Point(161, 160)
        Me.AdminPassBox1.Name = "AdminPassBox1"
        Me.AdminPassBox1.Size = New System.Drawing.Size(185, 18)
        Me.AdminPassBox1.TabIndex = 22
        Me.AdminPassBox1.Text = My.MySettings.Default.AdminPassword
        Me.AdminPassBox1.UseSystemPasswordChar = True
        '
        'BillingPasswordTextBox
        '
        Me.BillingPasswordTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "BillingPassword", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.BillingPasswordTextBox.Location = New System.Drawing.Point(197, 108)
        Me.BillingPasswordTextBox.Name = "BillingPasswordTextBox"
        Me.BillingPasswordTextBox.Size = New System.Drawing.Size(149, 21)
        Me.BillingPasswordTextBox.TabIndex = 12
        Me.BillingPasswordTextBox.Text = My.MySettings.Default.BillingPassword
        '
        'NetworkAddressTextBox
        '
        Me.NetworkAddressTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "NbxAddress", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NetworkAddressTextBox.Location = New System.Drawing.Point(197, 63)
        Me.NetworkAddressTextBox.Name = "NetworkAddressTextBox"
        Me.NetworkAddressTextBox.Size = New System.Drawing.Size(149, 21)
        Me.NetworkAddressTextBox.TabIndex = 11
        Me.NetworkAddressTextBox.Text = My.MySettings.Default.NbxAddress
        '
        'FormWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 389)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormWizard"
        Me.Text = "NBX Call Cost Auditor Settings Wizard"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageAskCodes.ResumeLayout(False)
        Me.TabPageAskCodes.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPageAskCost.ResumeLayout(False)
        Me.TabPageAskCost.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPageAskAreas.ResumeLayout(False)
        Me.TabPageAskAreas.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPageAskInclusions.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPageAskPricing.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPageNBXSettings.ResumeLayout(False)
        Me.TabPageNBXSettings.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPageUserList.ResumeLayout(False)
        Me.TabPageUserList.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TabPageSummarize.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageAskCodes As System.Windows.Forms.TabPage
    Friend WithEvents TabPageAskCost As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NoAccountCodesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents YesAccountCodesRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents YesFlatRateRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NoFlatRateRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPageAskAreas As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RemoveAreaCodeButton As System.Windows.Forms.Button
    Friend WithEvents AddAreaCodeButton As System.Windows.Forms.Button
    Friend WithEvents AllowedAreaCodesList As System.Windows.Forms.ListBox
    Friend WithEvents TabPageAskInclusions As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents AllowedAreaCodesList2 As System.Windows.Forms.ListBox
    Friend WithEvents ExclusionsList As System.Windows.Forms.ListBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RemoveExclusionButton As System.Windows.Forms.Button
    Friend WithEvents AddExclusionButton As System.Windows.Forms.Button
    Friend WithEvents CostPerMinuteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPageAskPricing As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPageSummarize As System.Windows.Forms.TabPage
    Friend WithEvents CostTree As System.Windows.Forms.TreeView
    Friend WithEvents SetDefaultCostButton As System.Windows.Forms.Button
    Friend WithEvents ModifyNodeButton As System.Windows.Forms.Button
    Friend WithEvents AddNodeButton As System.Windows.Forms.Button
    Friend WithEvents RemoveNodeButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabPageNBXSettings As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BillingPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NetworkAddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents rtfbox As SollaRio.PrintStuff.RichTextBoxEx
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents AdminPassBox2 As System.Windows.Forms.TextBox
    Friend WithEvents AdminPassBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPageUserList As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents labelAccountCodes As System.Windows.Forms.Label
End Class
