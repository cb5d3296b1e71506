<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDigitalOutPutAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim groups0 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim Item1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDigitalOutPutAddEdit))
        Dim Item3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtDevice4 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.chkIsActiveDevice4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDevice3 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.chkIsActiveDevice3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnEditTime2 = New System.Windows.Forms.Button
        Me.btnAddTime2 = New System.Windows.Forms.Button
        Me.dgDevice2 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.txtDevice2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.chkIsActiveDevice2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnEditTime1 = New System.Windows.Forms.Button
        Me.btnAddTime1 = New System.Windows.Forms.Button
        Me.dgDevice1 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.chkIsActiveDevice1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtDevice1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.btnEditTime3 = New System.Windows.Forms.Button
        Me.btnAddTime3 = New System.Windows.Forms.Button
        Me.dgDevice3 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnEditTime4 = New System.Windows.Forms.Button
        Me.btnAddTime4 = New System.Windows.Forms.Button
        Me.dgDevice4 = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtDevice4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveDevice4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtDevice3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveDevice3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgDevice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDevice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveDevice2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgDevice1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveDevice1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDevice1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDevice3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgDevice4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraExplorerBar1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1035, 785)
        Me.SplitContainer1.SplitterDistance = 824
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnEditTime4)
        Me.GroupBox4.Controls.Add(Me.btnAddTime4)
        Me.GroupBox4.Controls.Add(Me.dgDevice4)
        Me.GroupBox4.Controls.Add(Me.txtDevice4)
        Me.GroupBox4.Controls.Add(Me.UltraLabel16)
        Me.GroupBox4.Controls.Add(Me.chkIsActiveDevice4)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(409, 370)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(390, 354)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Device 4"
        '
        'txtDevice4
        '
        Me.txtDevice4.Location = New System.Drawing.Point(100, 20)
        Me.txtDevice4.Name = "txtDevice4"
        Me.txtDevice4.Size = New System.Drawing.Size(162, 24)
        Me.txtDevice4.TabIndex = 0
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(12, 25)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(82, 19)
        Me.UltraLabel16.TabIndex = 38
        Me.UltraLabel16.Text = "Device 4 :"
        '
        'chkIsActiveDevice4
        '
        Me.chkIsActiveDevice4.Location = New System.Drawing.Point(277, 24)
        Me.chkIsActiveDevice4.Name = "chkIsActiveDevice4"
        Me.chkIsActiveDevice4.Size = New System.Drawing.Size(113, 20)
        Me.chkIsActiveDevice4.TabIndex = 17
        Me.chkIsActiveDevice4.Text = "Is Active"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnEditTime3)
        Me.GroupBox3.Controls.Add(Me.btnAddTime3)
        Me.GroupBox3.Controls.Add(Me.dgDevice3)
        Me.GroupBox3.Controls.Add(Me.txtDevice3)
        Me.GroupBox3.Controls.Add(Me.UltraLabel15)
        Me.GroupBox3.Controls.Add(Me.chkIsActiveDevice3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(13, 370)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(390, 354)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Device 3"
        '
        'txtDevice3
        '
        Me.txtDevice3.Location = New System.Drawing.Point(98, 21)
        Me.txtDevice3.Name = "txtDevice3"
        Me.txtDevice3.Size = New System.Drawing.Size(162, 24)
        Me.txtDevice3.TabIndex = 0
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(10, 22)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(82, 19)
        Me.UltraLabel15.TabIndex = 36
        Me.UltraLabel15.Text = "Device 3 :"
        '
        'chkIsActiveDevice3
        '
        Me.chkIsActiveDevice3.Location = New System.Drawing.Point(271, 24)
        Me.chkIsActiveDevice3.Name = "chkIsActiveDevice3"
        Me.chkIsActiveDevice3.Size = New System.Drawing.Size(92, 20)
        Me.chkIsActiveDevice3.TabIndex = 17
        Me.chkIsActiveDevice3.Text = "Is Active"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnEditTime2)
        Me.GroupBox2.Controls.Add(Me.btnAddTime2)
        Me.GroupBox2.Controls.Add(Me.dgDevice2)
        Me.GroupBox2.Controls.Add(Me.txtDevice2)
        Me.GroupBox2.Controls.Add(Me.UltraLabel14)
        Me.GroupBox2.Controls.Add(Me.chkIsActiveDevice2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(406, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(390, 354)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Device 2"
        '
        'btnEditTime2
        '
        Me.btnEditTime2.Location = New System.Drawing.Point(271, 65)
        Me.btnEditTime2.Name = "btnEditTime2"
        Me.btnEditTime2.Size = New System.Drawing.Size(113, 48)
        Me.btnEditTime2.TabIndex = 37
        Me.btnEditTime2.Text = "Edit Time"
        Me.btnEditTime2.UseVisualStyleBackColor = True
        '
        'btnAddTime2
        '
        Me.btnAddTime2.Location = New System.Drawing.Point(152, 65)
        Me.btnAddTime2.Name = "btnAddTime2"
        Me.btnAddTime2.Size = New System.Drawing.Size(113, 48)
        Me.btnAddTime2.TabIndex = 36
        Me.btnAddTime2.Text = "Add Time"
        Me.btnAddTime2.UseVisualStyleBackColor = True
        '
        'dgDevice2
        '
        Me.dgDevice2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.dgDevice2.DisplayLayout.Appearance = Appearance5
        Me.dgDevice2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgDevice2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice2.DisplayLayout.GroupByBox.Appearance = Appearance6
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance8
        Me.dgDevice2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice2.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.dgDevice2.DisplayLayout.MaxColScrollRegions = 1
        Me.dgDevice2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDevice2.DisplayLayout.Override.ActiveCellAppearance = Appearance13
        Appearance9.BackColor = System.Drawing.SystemColors.Highlight
        Appearance9.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgDevice2.DisplayLayout.Override.ActiveRowAppearance = Appearance9
        Me.dgDevice2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dgDevice2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Me.dgDevice2.DisplayLayout.Override.CardAreaAppearance = Appearance16
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.dgDevice2.DisplayLayout.Override.CellAppearance = Appearance12
        Me.dgDevice2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.dgDevice2.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice2.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.TextHAlignAsString = "Left"
        Me.dgDevice2.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.dgDevice2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.dgDevice2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.dgDevice2.DisplayLayout.Override.RowAppearance = Appearance14
        Me.dgDevice2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dgDevice2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Me.dgDevice2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.dgDevice2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.dgDevice2.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.dgDevice2.Location = New System.Drawing.Point(11, 119)
        Me.dgDevice2.Name = "dgDevice2"
        Me.dgDevice2.Size = New System.Drawing.Size(373, 224)
        Me.dgDevice2.TabIndex = 35
        Me.dgDevice2.Text = "UltraGrid1"
        '
        'txtDevice2
        '
        Me.txtDevice2.Location = New System.Drawing.Point(103, 19)
        Me.txtDevice2.Name = "txtDevice2"
        Me.txtDevice2.Size = New System.Drawing.Size(162, 24)
        Me.txtDevice2.TabIndex = 0
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(15, 22)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(82, 19)
        Me.UltraLabel14.TabIndex = 34
        Me.UltraLabel14.Text = "Device 2 :"
        '
        'chkIsActiveDevice2
        '
        Me.chkIsActiveDevice2.Location = New System.Drawing.Point(277, 22)
        Me.chkIsActiveDevice2.Name = "chkIsActiveDevice2"
        Me.chkIsActiveDevice2.Size = New System.Drawing.Size(92, 20)
        Me.chkIsActiveDevice2.TabIndex = 17
        Me.chkIsActiveDevice2.Text = "Is Active"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnEditTime1)
        Me.GroupBox1.Controls.Add(Me.btnAddTime1)
        Me.GroupBox1.Controls.Add(Me.dgDevice1)
        Me.GroupBox1.Controls.Add(Me.chkIsActiveDevice1)
        Me.GroupBox1.Controls.Add(Me.UltraLabel4)
        Me.GroupBox1.Controls.Add(Me.txtDevice1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 354)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Device 1"
        '
        'btnEditTime1
        '
        Me.btnEditTime1.Location = New System.Drawing.Point(266, 65)
        Me.btnEditTime1.Name = "btnEditTime1"
        Me.btnEditTime1.Size = New System.Drawing.Size(113, 48)
        Me.btnEditTime1.TabIndex = 26
        Me.btnEditTime1.Text = "Edit Time"
        Me.btnEditTime1.UseVisualStyleBackColor = True
        '
        'btnAddTime1
        '
        Me.btnAddTime1.Location = New System.Drawing.Point(147, 65)
        Me.btnAddTime1.Name = "btnAddTime1"
        Me.btnAddTime1.Size = New System.Drawing.Size(113, 48)
        Me.btnAddTime1.TabIndex = 25
        Me.btnAddTime1.Text = "Add Time"
        Me.btnAddTime1.UseVisualStyleBackColor = True
        '
        'dgDevice1
        '
        Me.dgDevice1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.dgDevice1.DisplayLayout.Appearance = Appearance27
        Me.dgDevice1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgDevice1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance28.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice1.DisplayLayout.GroupByBox.Appearance = Appearance28
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance29
        Me.dgDevice1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance30.BackColor2 = System.Drawing.SystemColors.Control
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice1.DisplayLayout.GroupByBox.PromptAppearance = Appearance30
        Me.dgDevice1.DisplayLayout.MaxColScrollRegions = 1
        Me.dgDevice1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance31.BackColor = System.Drawing.SystemColors.Window
        Appearance31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDevice1.DisplayLayout.Override.ActiveCellAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.SystemColors.Highlight
        Appearance32.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgDevice1.DisplayLayout.Override.ActiveRowAppearance = Appearance32
        Me.dgDevice1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dgDevice1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.dgDevice1.DisplayLayout.Override.CardAreaAppearance = Appearance33
        Appearance34.BorderColor = System.Drawing.Color.Silver
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.dgDevice1.DisplayLayout.Override.CellAppearance = Appearance34
        Me.dgDevice1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.dgDevice1.DisplayLayout.Override.CellPadding = 0
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice1.DisplayLayout.Override.GroupByRowAppearance = Appearance35
        Appearance36.TextHAlignAsString = "Left"
        Me.dgDevice1.DisplayLayout.Override.HeaderAppearance = Appearance36
        Me.dgDevice1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.dgDevice1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Me.dgDevice1.DisplayLayout.Override.RowAppearance = Appearance37
        Me.dgDevice1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance38.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dgDevice1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance38
        Me.dgDevice1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.dgDevice1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.dgDevice1.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.dgDevice1.Location = New System.Drawing.Point(6, 119)
        Me.dgDevice1.Name = "dgDevice1"
        Me.dgDevice1.Size = New System.Drawing.Size(373, 224)
        Me.dgDevice1.TabIndex = 24
        Me.dgDevice1.Text = "UltraGrid1"
        '
        'chkIsActiveDevice1
        '
        Me.chkIsActiveDevice1.Location = New System.Drawing.Point(271, 21)
        Me.chkIsActiveDevice1.Name = "chkIsActiveDevice1"
        Me.chkIsActiveDevice1.Size = New System.Drawing.Size(92, 20)
        Me.chkIsActiveDevice1.TabIndex = 17
        Me.chkIsActiveDevice1.Text = "Is Active"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(10, 22)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(82, 19)
        Me.UltraLabel4.TabIndex = 23
        Me.UltraLabel4.Text = "Device 1 :"
        '
        'txtDevice1
        '
        Me.txtDevice1.Location = New System.Drawing.Point(98, 19)
        Me.txtDevice1.Name = "txtDevice1"
        Me.txtDevice1.Size = New System.Drawing.Size(162, 24)
        Me.txtDevice1.TabIndex = 0
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        Item1.Key = "Save"
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Item1.Settings.AppearancesLarge.Appearance = Appearance1
        Item1.Text = "Save"
        Item3.Key = "Cancel"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Item3.Settings.AppearancesLarge.Appearance = Appearance2
        Item3.Text = "Cancel"
        groups0.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {Item1, Item3})
        groups0.Key = "Devices"
        groups0.Text = "Devices"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {groups0})
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.LargeImagesWithText
        Me.UltraExplorerBar1.ImageSizeLarge = New System.Drawing.Size(64, 64)
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(203, 781)
        Me.UltraExplorerBar1.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.ExplorerBar
        Me.UltraExplorerBar1.TabIndex = 0
        '
        'btnEditTime3
        '
        Me.btnEditTime3.Location = New System.Drawing.Point(266, 61)
        Me.btnEditTime3.Name = "btnEditTime3"
        Me.btnEditTime3.Size = New System.Drawing.Size(113, 48)
        Me.btnEditTime3.TabIndex = 39
        Me.btnEditTime3.Text = "Edit Time"
        Me.btnEditTime3.UseVisualStyleBackColor = True
        '
        'btnAddTime3
        '
        Me.btnAddTime3.Location = New System.Drawing.Point(147, 61)
        Me.btnAddTime3.Name = "btnAddTime3"
        Me.btnAddTime3.Size = New System.Drawing.Size(113, 48)
        Me.btnAddTime3.TabIndex = 38
        Me.btnAddTime3.Text = "Add Time"
        Me.btnAddTime3.UseVisualStyleBackColor = True
        '
        'dgDevice3
        '
        Me.dgDevice3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.dgDevice3.DisplayLayout.Appearance = Appearance39
        Me.dgDevice3.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgDevice3.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance40.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance40.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice3.DisplayLayout.GroupByBox.Appearance = Appearance40
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice3.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance41
        Me.dgDevice3.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance42.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance42.BackColor2 = System.Drawing.SystemColors.Control
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance42.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice3.DisplayLayout.GroupByBox.PromptAppearance = Appearance42
        Me.dgDevice3.DisplayLayout.MaxColScrollRegions = 1
        Me.dgDevice3.DisplayLayout.MaxRowScrollRegions = 1
        Appearance43.BackColor = System.Drawing.SystemColors.Window
        Appearance43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDevice3.DisplayLayout.Override.ActiveCellAppearance = Appearance43
        Appearance44.BackColor = System.Drawing.SystemColors.Highlight
        Appearance44.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgDevice3.DisplayLayout.Override.ActiveRowAppearance = Appearance44
        Me.dgDevice3.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dgDevice3.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance45.BackColor = System.Drawing.SystemColors.Window
        Me.dgDevice3.DisplayLayout.Override.CardAreaAppearance = Appearance45
        Appearance46.BorderColor = System.Drawing.Color.Silver
        Appearance46.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.dgDevice3.DisplayLayout.Override.CellAppearance = Appearance46
        Me.dgDevice3.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.dgDevice3.DisplayLayout.Override.CellPadding = 0
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance47.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice3.DisplayLayout.Override.GroupByRowAppearance = Appearance47
        Appearance48.TextHAlignAsString = "Left"
        Me.dgDevice3.DisplayLayout.Override.HeaderAppearance = Appearance48
        Me.dgDevice3.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.dgDevice3.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance49.BackColor = System.Drawing.SystemColors.Window
        Appearance49.BorderColor = System.Drawing.Color.Silver
        Me.dgDevice3.DisplayLayout.Override.RowAppearance = Appearance49
        Me.dgDevice3.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance50.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dgDevice3.DisplayLayout.Override.TemplateAddRowAppearance = Appearance50
        Me.dgDevice3.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.dgDevice3.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.dgDevice3.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.dgDevice3.Location = New System.Drawing.Point(6, 115)
        Me.dgDevice3.Name = "dgDevice3"
        Me.dgDevice3.Size = New System.Drawing.Size(373, 224)
        Me.dgDevice3.TabIndex = 37
        Me.dgDevice3.Text = "UltraGrid1"
        '
        'btnEditTime4
        '
        Me.btnEditTime4.Location = New System.Drawing.Point(268, 61)
        Me.btnEditTime4.Name = "btnEditTime4"
        Me.btnEditTime4.Size = New System.Drawing.Size(113, 48)
        Me.btnEditTime4.TabIndex = 42
        Me.btnEditTime4.Text = "Edit Time"
        Me.btnEditTime4.UseVisualStyleBackColor = True
        '
        'btnAddTime4
        '
        Me.btnAddTime4.Location = New System.Drawing.Point(149, 61)
        Me.btnAddTime4.Name = "btnAddTime4"
        Me.btnAddTime4.Size = New System.Drawing.Size(113, 48)
        Me.btnAddTime4.TabIndex = 41
        Me.btnAddTime4.Text = "Add Time"
        Me.btnAddTime4.UseVisualStyleBackColor = True
        '
        'dgDevice4
        '
        Me.dgDevice4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.dgDevice4.DisplayLayout.Appearance = Appearance3
        Me.dgDevice4.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgDevice4.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice4.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice4.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance17
        Me.dgDevice4.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance18.BackColor2 = System.Drawing.SystemColors.Control
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgDevice4.DisplayLayout.GroupByBox.PromptAppearance = Appearance18
        Me.dgDevice4.DisplayLayout.MaxColScrollRegions = 1
        Me.dgDevice4.DisplayLayout.MaxRowScrollRegions = 1
        Appearance19.BackColor = System.Drawing.SystemColors.Window
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDevice4.DisplayLayout.Override.ActiveCellAppearance = Appearance19
        Appearance20.BackColor = System.Drawing.SystemColors.Highlight
        Appearance20.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgDevice4.DisplayLayout.Override.ActiveRowAppearance = Appearance20
        Me.dgDevice4.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dgDevice4.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Me.dgDevice4.DisplayLayout.Override.CardAreaAppearance = Appearance21
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.dgDevice4.DisplayLayout.Override.CellAppearance = Appearance22
        Me.dgDevice4.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.dgDevice4.DisplayLayout.Override.CellPadding = 0
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.dgDevice4.DisplayLayout.Override.GroupByRowAppearance = Appearance23
        Appearance24.TextHAlignAsString = "Left"
        Me.dgDevice4.DisplayLayout.Override.HeaderAppearance = Appearance24
        Me.dgDevice4.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.dgDevice4.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance25.BackColor = System.Drawing.SystemColors.Window
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Me.dgDevice4.DisplayLayout.Override.RowAppearance = Appearance25
        Me.dgDevice4.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance26.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dgDevice4.DisplayLayout.Override.TemplateAddRowAppearance = Appearance26
        Me.dgDevice4.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.dgDevice4.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.dgDevice4.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.dgDevice4.Location = New System.Drawing.Point(8, 115)
        Me.dgDevice4.Name = "dgDevice4"
        Me.dgDevice4.Size = New System.Drawing.Size(373, 224)
        Me.dgDevice4.TabIndex = 40
        Me.dgDevice4.Text = "UltraGrid2"
        '
        'frmDigitalOutPutAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1035, 785)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDigitalOutPutAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Device Add / Edit"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtDevice4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveDevice4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtDevice3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveDevice3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgDevice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDevice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveDevice2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgDevice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveDevice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDevice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDevice3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgDevice4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDevice1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtDevice4 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDevice3 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDevice2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkIsActiveDevice1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIsActiveDevice4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIsActiveDevice3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dgDevice1 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnAddTime1 As System.Windows.Forms.Button
    Friend WithEvents btnEditTime1 As System.Windows.Forms.Button
    Friend WithEvents chkIsActiveDevice2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnEditTime2 As System.Windows.Forms.Button
    Friend WithEvents btnAddTime2 As System.Windows.Forms.Button
    Friend WithEvents dgDevice2 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnEditTime3 As System.Windows.Forms.Button
    Friend WithEvents btnAddTime3 As System.Windows.Forms.Button
    Friend WithEvents dgDevice3 As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnEditTime4 As System.Windows.Forms.Button
    Friend WithEvents btnAddTime4 As System.Windows.Forms.Button
    Friend WithEvents dgDevice4 As Infragistics.Win.UltraWinGrid.UltraGrid
End Class
