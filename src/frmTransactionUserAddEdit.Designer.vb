<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionUserAddEdit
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
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.dtDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.dtTime = New System.Windows.Forms.DateTimePicker
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.cmbAction = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbEmployer = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.btnKeyboard = New Infragistics.Win.Misc.UltraButton
        Me.cmbHours = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbMinutes = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.cmbMinsEnd = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmbHoursEnd = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmployer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMinsEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHoursEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(506, 24)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(150, 125)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'dtDate
        '
        Appearance141.FontData.Name = "Microsoft Sans Serif"
        Appearance141.FontData.SizeInPoints = 28.0!
        Me.dtDate.Appearance = Appearance141
        Me.dtDate.DateButtons.Add(DateButton5)
        Me.dtDate.Location = New System.Drawing.Point(153, 152)
        Me.dtDate.MaximumSize = New System.Drawing.Size(500, 200)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.NonAutoSizeHeight = 21
        Me.dtDate.Size = New System.Drawing.Size(304, 51)
        Me.dtDate.TabIndex = 1
        Me.dtDate.Value = New Date(2011, 5, 19, 0, 0, 0, 0)
        '
        'dtTime
        '
        Me.dtTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtTime.Location = New System.Drawing.Point(516, 277)
        Me.dtTime.Name = "dtTime"
        Me.dtTime.ShowUpDown = True
        Me.dtTime.Size = New System.Drawing.Size(105, 49)
        Me.dtTime.TabIndex = 2
        Me.dtTime.Visible = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 152)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(141, 55)
        Me.UltraLabel1.TabIndex = 3
        Me.UltraLabel1.Text = "Date :"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(6, 30)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(141, 55)
        Me.UltraLabel2.TabIndex = 4
        Me.UltraLabel2.Text = "Time :"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(506, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 125)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'cmbAction
        '
        Me.cmbAction.CheckedListSettings.CheckStateMember = ""
        Appearance117.BackColor = System.Drawing.SystemColors.Window
        Appearance117.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbAction.DisplayLayout.Appearance = Appearance117
        Me.cmbAction.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbAction.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance122.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance122.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance122.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance122.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbAction.DisplayLayout.GroupByBox.Appearance = Appearance122
        Appearance118.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAction.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance118
        Me.cmbAction.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance108.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance108.BackColor2 = System.Drawing.SystemColors.Control
        Appearance108.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance108.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbAction.DisplayLayout.GroupByBox.PromptAppearance = Appearance108
        Me.cmbAction.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbAction.DisplayLayout.MaxRowScrollRegions = 1
        Appearance134.BackColor = System.Drawing.SystemColors.Window
        Appearance134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbAction.DisplayLayout.Override.ActiveCellAppearance = Appearance134
        Appearance139.BackColor = System.Drawing.SystemColors.Highlight
        Appearance139.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbAction.DisplayLayout.Override.ActiveRowAppearance = Appearance139
        Me.cmbAction.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbAction.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance142.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAction.DisplayLayout.Override.CardAreaAppearance = Appearance142
        Appearance135.BorderColor = System.Drawing.Color.Silver
        Appearance135.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbAction.DisplayLayout.Override.CellAppearance = Appearance135
        Me.cmbAction.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbAction.DisplayLayout.Override.CellPadding = 0
        Appearance115.BackColor = System.Drawing.SystemColors.Control
        Appearance115.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance115.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance115.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance115.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbAction.DisplayLayout.Override.GroupByRowAppearance = Appearance115
        Appearance116.TextHAlignAsString = "Left"
        Me.cmbAction.DisplayLayout.Override.HeaderAppearance = Appearance116
        Me.cmbAction.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbAction.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance114.BackColor = System.Drawing.SystemColors.Window
        Appearance114.BorderColor = System.Drawing.Color.Silver
        Me.cmbAction.DisplayLayout.Override.RowAppearance = Appearance114
        Me.cmbAction.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance105.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbAction.DisplayLayout.Override.TemplateAddRowAppearance = Appearance105
        Me.cmbAction.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbAction.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbAction.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAction.Location = New System.Drawing.Point(153, 91)
        Me.cmbAction.Name = "cmbAction"
        Me.cmbAction.Size = New System.Drawing.Size(304, 55)
        Me.cmbAction.TabIndex = 0
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 91)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(141, 55)
        Me.UltraLabel3.TabIndex = 7
        Me.UltraLabel3.Text = "Action :"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(6, 30)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(141, 55)
        Me.UltraLabel4.TabIndex = 9
        Me.UltraLabel4.Text = "Name :"
        '
        'cmbEmployer
        '
        Me.cmbEmployer.CheckedListSettings.CheckStateMember = ""
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbEmployer.DisplayLayout.Appearance = Appearance1
        Me.cmbEmployer.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbEmployer.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmployer.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmployer.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.cmbEmployer.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbEmployer.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.cmbEmployer.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbEmployer.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbEmployer.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.SystemColors.Highlight
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbEmployer.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.cmbEmployer.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbEmployer.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEmployer.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbEmployer.DisplayLayout.Override.CellAppearance = Appearance9
        Me.cmbEmployer.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbEmployer.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbEmployer.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.TextHAlignAsString = "Left"
        Me.cmbEmployer.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.cmbEmployer.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbEmployer.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.Color.Silver
        Me.cmbEmployer.DisplayLayout.Override.RowAppearance = Appearance3
        Me.cmbEmployer.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbEmployer.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.cmbEmployer.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbEmployer.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbEmployer.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployer.Location = New System.Drawing.Point(153, 30)
        Me.cmbEmployer.Name = "cmbEmployer"
        Me.cmbEmployer.Size = New System.Drawing.Size(304, 55)
        Me.cmbEmployer.TabIndex = 8
        '
        'btnKeyboard
        '
        Me.btnKeyboard.Location = New System.Drawing.Point(506, 320)
        Me.btnKeyboard.Name = "btnKeyboard"
        Me.btnKeyboard.Size = New System.Drawing.Size(150, 125)
        Me.btnKeyboard.TabIndex = 10
        Me.btnKeyboard.Text = "Keyboard"
        '
        'cmbHours
        '
        Me.cmbHours.CheckedListSettings.CheckStateMember = ""
        Appearance138.BackColor = System.Drawing.SystemColors.Window
        Appearance138.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbHours.DisplayLayout.Appearance = Appearance138
        Me.cmbHours.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbHours.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance106.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance106.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance106.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance106.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbHours.DisplayLayout.GroupByBox.Appearance = Appearance106
        Appearance107.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbHours.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance107
        Me.cmbHours.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance103.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance103.BackColor2 = System.Drawing.SystemColors.Control
        Appearance103.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance103.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbHours.DisplayLayout.GroupByBox.PromptAppearance = Appearance103
        Me.cmbHours.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbHours.DisplayLayout.MaxRowScrollRegions = 1
        Appearance112.BackColor = System.Drawing.SystemColors.Window
        Appearance112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbHours.DisplayLayout.Override.ActiveCellAppearance = Appearance112
        Appearance124.BackColor = System.Drawing.SystemColors.Highlight
        Appearance124.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbHours.DisplayLayout.Override.ActiveRowAppearance = Appearance124
        Me.cmbHours.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbHours.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance131.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHours.DisplayLayout.Override.CardAreaAppearance = Appearance131
        Appearance133.BorderColor = System.Drawing.Color.Silver
        Appearance133.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbHours.DisplayLayout.Override.CellAppearance = Appearance133
        Me.cmbHours.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbHours.DisplayLayout.Override.CellPadding = 0
        Appearance132.BackColor = System.Drawing.SystemColors.Control
        Appearance132.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance132.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance132.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance132.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbHours.DisplayLayout.Override.GroupByRowAppearance = Appearance132
        Appearance136.TextHAlignAsString = "Left"
        Me.cmbHours.DisplayLayout.Override.HeaderAppearance = Appearance136
        Me.cmbHours.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbHours.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance137.BackColor = System.Drawing.SystemColors.Window
        Appearance137.BorderColor = System.Drawing.Color.Silver
        Me.cmbHours.DisplayLayout.Override.RowAppearance = Appearance137
        Me.cmbHours.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance110.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbHours.DisplayLayout.Override.TemplateAddRowAppearance = Appearance110
        Me.cmbHours.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbHours.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbHours.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHours.Location = New System.Drawing.Point(153, 30)
        Me.cmbHours.Name = "cmbHours"
        Me.cmbHours.Size = New System.Drawing.Size(131, 55)
        Me.cmbHours.TabIndex = 11
        '
        'cmbMinutes
        '
        Me.cmbMinutes.CheckedListSettings.CheckStateMember = ""
        Appearance127.BackColor = System.Drawing.SystemColors.Window
        Appearance127.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbMinutes.DisplayLayout.Appearance = Appearance127
        Me.cmbMinutes.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbMinutes.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance128.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance128.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance128.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance128.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbMinutes.DisplayLayout.GroupByBox.Appearance = Appearance128
        Appearance129.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMinutes.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance129
        Me.cmbMinutes.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance130.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance130.BackColor2 = System.Drawing.SystemColors.Control
        Appearance130.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance130.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMinutes.DisplayLayout.GroupByBox.PromptAppearance = Appearance130
        Me.cmbMinutes.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbMinutes.DisplayLayout.MaxRowScrollRegions = 1
        Appearance113.BackColor = System.Drawing.SystemColors.Window
        Appearance113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMinutes.DisplayLayout.Override.ActiveCellAppearance = Appearance113
        Appearance93.BackColor = System.Drawing.SystemColors.Highlight
        Appearance93.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbMinutes.DisplayLayout.Override.ActiveRowAppearance = Appearance93
        Me.cmbMinutes.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbMinutes.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance94.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinutes.DisplayLayout.Override.CardAreaAppearance = Appearance94
        Appearance95.BorderColor = System.Drawing.Color.Silver
        Appearance95.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbMinutes.DisplayLayout.Override.CellAppearance = Appearance95
        Me.cmbMinutes.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbMinutes.DisplayLayout.Override.CellPadding = 0
        Appearance96.BackColor = System.Drawing.SystemColors.Control
        Appearance96.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance96.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance96.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance96.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbMinutes.DisplayLayout.Override.GroupByRowAppearance = Appearance96
        Appearance97.TextHAlignAsString = "Left"
        Me.cmbMinutes.DisplayLayout.Override.HeaderAppearance = Appearance97
        Me.cmbMinutes.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbMinutes.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance98.BackColor = System.Drawing.SystemColors.Window
        Appearance98.BorderColor = System.Drawing.Color.Silver
        Me.cmbMinutes.DisplayLayout.Override.RowAppearance = Appearance98
        Me.cmbMinutes.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbMinutes.DisplayLayout.Override.TemplateAddRowAppearance = Appearance24
        Me.cmbMinutes.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbMinutes.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbMinutes.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMinutes.Location = New System.Drawing.Point(326, 30)
        Me.cmbMinutes.Name = "cmbMinutes"
        Me.cmbMinutes.Size = New System.Drawing.Size(131, 55)
        Me.cmbMinutes.TabIndex = 12
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(294, 30)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(23, 55)
        Me.UltraLabel5.TabIndex = 14
        Me.UltraLabel5.Text = ":"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(294, 30)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(23, 55)
        Me.UltraLabel6.TabIndex = 22
        Me.UltraLabel6.Text = ":"
        '
        'cmbMinsEnd
        '
        Me.cmbMinsEnd.CheckedListSettings.CheckStateMember = ""
        Appearance111.BackColor = System.Drawing.SystemColors.Window
        Appearance111.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbMinsEnd.DisplayLayout.Appearance = Appearance111
        Me.cmbMinsEnd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbMinsEnd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance126.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance126.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance126.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance126.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbMinsEnd.DisplayLayout.GroupByBox.Appearance = Appearance126
        Appearance123.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMinsEnd.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance123
        Me.cmbMinsEnd.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance125.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance125.BackColor2 = System.Drawing.SystemColors.Control
        Appearance125.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance125.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbMinsEnd.DisplayLayout.GroupByBox.PromptAppearance = Appearance125
        Me.cmbMinsEnd.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbMinsEnd.DisplayLayout.MaxRowScrollRegions = 1
        Appearance100.BackColor = System.Drawing.SystemColors.Window
        Appearance100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMinsEnd.DisplayLayout.Override.ActiveCellAppearance = Appearance100
        Appearance146.BackColor = System.Drawing.SystemColors.Highlight
        Appearance146.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbMinsEnd.DisplayLayout.Override.ActiveRowAppearance = Appearance146
        Me.cmbMinsEnd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbMinsEnd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance147.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinsEnd.DisplayLayout.Override.CardAreaAppearance = Appearance147
        Appearance148.BorderColor = System.Drawing.Color.Silver
        Appearance148.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbMinsEnd.DisplayLayout.Override.CellAppearance = Appearance148
        Me.cmbMinsEnd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbMinsEnd.DisplayLayout.Override.CellPadding = 0
        Appearance149.BackColor = System.Drawing.SystemColors.Control
        Appearance149.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance149.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance149.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance149.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbMinsEnd.DisplayLayout.Override.GroupByRowAppearance = Appearance149
        Appearance150.TextHAlignAsString = "Left"
        Me.cmbMinsEnd.DisplayLayout.Override.HeaderAppearance = Appearance150
        Me.cmbMinsEnd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbMinsEnd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance144.BackColor = System.Drawing.SystemColors.Window
        Appearance144.BorderColor = System.Drawing.Color.Silver
        Me.cmbMinsEnd.DisplayLayout.Override.RowAppearance = Appearance144
        Me.cmbMinsEnd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance140.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbMinsEnd.DisplayLayout.Override.TemplateAddRowAppearance = Appearance140
        Me.cmbMinsEnd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbMinsEnd.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbMinsEnd.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbMinsEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMinsEnd.Location = New System.Drawing.Point(326, 30)
        Me.cmbMinsEnd.Name = "cmbMinsEnd"
        Me.cmbMinsEnd.Size = New System.Drawing.Size(131, 55)
        Me.cmbMinsEnd.TabIndex = 21
        '
        'cmbHoursEnd
        '
        Me.cmbHoursEnd.CheckedListSettings.CheckStateMember = ""
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cmbHoursEnd.DisplayLayout.Appearance = Appearance16
        Me.cmbHoursEnd.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cmbHoursEnd.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbHoursEnd.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbHoursEnd.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.cmbHoursEnd.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbHoursEnd.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.cmbHoursEnd.DisplayLayout.MaxColScrollRegions = 1
        Me.cmbHoursEnd.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbHoursEnd.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.SystemColors.Highlight
        Appearance22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cmbHoursEnd.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.cmbHoursEnd.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cmbHoursEnd.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.cmbHoursEnd.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cmbHoursEnd.DisplayLayout.Override.CellAppearance = Appearance25
        Me.cmbHoursEnd.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cmbHoursEnd.DisplayLayout.Override.CellPadding = 0
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.cmbHoursEnd.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.TextHAlignAsString = "Left"
        Me.cmbHoursEnd.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.cmbHoursEnd.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cmbHoursEnd.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Me.cmbHoursEnd.DisplayLayout.Override.RowAppearance = Appearance29
        Me.cmbHoursEnd.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbHoursEnd.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.cmbHoursEnd.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cmbHoursEnd.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cmbHoursEnd.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cmbHoursEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHoursEnd.Location = New System.Drawing.Point(153, 30)
        Me.cmbHoursEnd.Name = "cmbHoursEnd"
        Me.cmbHoursEnd.Size = New System.Drawing.Size(131, 55)
        Me.cmbHoursEnd.TabIndex = 20
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(6, 30)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(141, 55)
        Me.UltraLabel8.TabIndex = 18
        Me.UltraLabel8.Text = "Time :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbMinutes)
        Me.GroupBox1.Controls.Add(Me.UltraLabel2)
        Me.GroupBox1.Controls.Add(Me.cmbHours)
        Me.GroupBox1.Controls.Add(Me.UltraLabel5)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 241)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(473, 98)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Start"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbMinsEnd)
        Me.GroupBox2.Controls.Add(Me.UltraLabel6)
        Me.GroupBox2.Controls.Add(Me.UltraLabel8)
        Me.GroupBox2.Controls.Add(Me.cmbHoursEnd)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 345)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(473, 100)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "End"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbEmployer)
        Me.GroupBox3.Controls.Add(Me.dtDate)
        Me.GroupBox3.Controls.Add(Me.UltraLabel4)
        Me.GroupBox3.Controls.Add(Me.UltraLabel1)
        Me.GroupBox3.Controls.Add(Me.cmbAction)
        Me.GroupBox3.Controls.Add(Me.UltraLabel3)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(473, 223)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        '
        'frmTransactionUserAddEdit
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(675, 461)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnKeyboard)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dtTime)
        Me.Name = "frmTransactionUserAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Add/Edit"
        CType(Me.dtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmployer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMinsEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHoursEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dtDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbAction As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbEmployer As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents btnKeyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmbHours As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbMinutes As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbMinsEnd As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmbHoursEnd As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
