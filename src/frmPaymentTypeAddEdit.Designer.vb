<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPaymentTypeAddEdit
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
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPaymentTypeAddEdit))
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.UltraLabel13 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPublicNormal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel15 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPublicOneHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPublicTwo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel16 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSunNormal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSunOneHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtSunTwo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSatNormal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSatOneHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtSatTwo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtMYOB = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtDescription = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtNormal = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.txtHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtTwo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.txtTwoHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSatTwoHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel
        Me.txtSunTwoHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel14 = New Infragistics.Win.Misc.UltraLabel
        Me.txtPublicTwoHalf = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel17 = New Infragistics.Win.Misc.UltraLabel
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtPublicNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublicOneHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublicTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtSunNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSunOneHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSunTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtSatNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatOneHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtMYOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTwoHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSatTwoHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSunTwoHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublicTwoHalf, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.UltraExplorerBar1)
        Me.SplitContainer1.Size = New System.Drawing.Size(534, 656)
        Me.SplitContainer1.SplitterDistance = 371
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtPublicTwoHalf)
        Me.GroupBox5.Controls.Add(Me.UltraLabel17)
        Me.GroupBox5.Controls.Add(Me.UltraLabel13)
        Me.GroupBox5.Controls.Add(Me.txtPublicNormal)
        Me.GroupBox5.Controls.Add(Me.UltraLabel15)
        Me.GroupBox5.Controls.Add(Me.txtPublicOneHalf)
        Me.GroupBox5.Controls.Add(Me.txtPublicTwo)
        Me.GroupBox5.Controls.Add(Me.UltraLabel16)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 509)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(328, 133)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Public Holidays"
        '
        'UltraLabel13
        '
        Me.UltraLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel13.Location = New System.Drawing.Point(6, 19)
        Me.UltraLabel13.Name = "UltraLabel13"
        Me.UltraLabel13.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel13.TabIndex = 2
        Me.UltraLabel13.Text = "Normal Hours :"
        '
        'txtPublicNormal
        '
        Me.txtPublicNormal.Location = New System.Drawing.Point(172, 19)
        Me.txtPublicNormal.Name = "txtPublicNormal"
        Me.txtPublicNormal.Size = New System.Drawing.Size(138, 21)
        Me.txtPublicNormal.TabIndex = 0
        '
        'UltraLabel15
        '
        Me.UltraLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel15.Location = New System.Drawing.Point(6, 44)
        Me.UltraLabel15.Name = "UltraLabel15"
        Me.UltraLabel15.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel15.TabIndex = 11
        Me.UltraLabel15.Text = "One and Half Hours :"
        '
        'txtPublicOneHalf
        '
        Me.txtPublicOneHalf.Location = New System.Drawing.Point(172, 44)
        Me.txtPublicOneHalf.Name = "txtPublicOneHalf"
        Me.txtPublicOneHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtPublicOneHalf.TabIndex = 1
        '
        'txtPublicTwo
        '
        Me.txtPublicTwo.Location = New System.Drawing.Point(172, 71)
        Me.txtPublicTwo.Name = "txtPublicTwo"
        Me.txtPublicTwo.Size = New System.Drawing.Size(138, 21)
        Me.txtPublicTwo.TabIndex = 2
        '
        'UltraLabel16
        '
        Me.UltraLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel16.Location = New System.Drawing.Point(6, 71)
        Me.UltraLabel16.Name = "UltraLabel16"
        Me.UltraLabel16.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel16.TabIndex = 13
        Me.UltraLabel16.Text = "Two Times Hours :"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtSunTwoHalf)
        Me.GroupBox4.Controls.Add(Me.UltraLabel14)
        Me.GroupBox4.Controls.Add(Me.UltraLabel9)
        Me.GroupBox4.Controls.Add(Me.txtSunNormal)
        Me.GroupBox4.Controls.Add(Me.UltraLabel11)
        Me.GroupBox4.Controls.Add(Me.txtSunOneHalf)
        Me.GroupBox4.Controls.Add(Me.txtSunTwo)
        Me.GroupBox4.Controls.Add(Me.UltraLabel12)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 372)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(328, 131)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sunday"
        '
        'UltraLabel9
        '
        Me.UltraLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel9.Location = New System.Drawing.Point(6, 19)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel9.TabIndex = 2
        Me.UltraLabel9.Text = "Normal Hours :"
        '
        'txtSunNormal
        '
        Me.txtSunNormal.Location = New System.Drawing.Point(172, 19)
        Me.txtSunNormal.Name = "txtSunNormal"
        Me.txtSunNormal.Size = New System.Drawing.Size(138, 21)
        Me.txtSunNormal.TabIndex = 0
        '
        'UltraLabel11
        '
        Me.UltraLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel11.Location = New System.Drawing.Point(6, 44)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel11.TabIndex = 11
        Me.UltraLabel11.Text = "One and Half Hours :"
        '
        'txtSunOneHalf
        '
        Me.txtSunOneHalf.Location = New System.Drawing.Point(172, 44)
        Me.txtSunOneHalf.Name = "txtSunOneHalf"
        Me.txtSunOneHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtSunOneHalf.TabIndex = 1
        '
        'txtSunTwo
        '
        Me.txtSunTwo.Location = New System.Drawing.Point(172, 71)
        Me.txtSunTwo.Name = "txtSunTwo"
        Me.txtSunTwo.Size = New System.Drawing.Size(138, 21)
        Me.txtSunTwo.TabIndex = 2
        '
        'UltraLabel12
        '
        Me.UltraLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel12.Location = New System.Drawing.Point(6, 71)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel12.TabIndex = 13
        Me.UltraLabel12.Text = "Two Times Hours :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtSatTwoHalf)
        Me.GroupBox3.Controls.Add(Me.UltraLabel10)
        Me.GroupBox3.Controls.Add(Me.UltraLabel3)
        Me.GroupBox3.Controls.Add(Me.txtSatNormal)
        Me.GroupBox3.Controls.Add(Me.UltraLabel7)
        Me.GroupBox3.Controls.Add(Me.txtSatOneHalf)
        Me.GroupBox3.Controls.Add(Me.txtSatTwo)
        Me.GroupBox3.Controls.Add(Me.UltraLabel8)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 233)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 133)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Saturday"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(6, 19)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Normal Hours :"
        '
        'txtSatNormal
        '
        Me.txtSatNormal.Location = New System.Drawing.Point(172, 19)
        Me.txtSatNormal.Name = "txtSatNormal"
        Me.txtSatNormal.Size = New System.Drawing.Size(138, 21)
        Me.txtSatNormal.TabIndex = 0
        '
        'UltraLabel7
        '
        Me.UltraLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel7.Location = New System.Drawing.Point(6, 44)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel7.TabIndex = 11
        Me.UltraLabel7.Text = "One and Half Hours :"
        '
        'txtSatOneHalf
        '
        Me.txtSatOneHalf.Location = New System.Drawing.Point(172, 44)
        Me.txtSatOneHalf.Name = "txtSatOneHalf"
        Me.txtSatOneHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtSatOneHalf.TabIndex = 1
        '
        'txtSatTwo
        '
        Me.txtSatTwo.Location = New System.Drawing.Point(172, 71)
        Me.txtSatTwo.Name = "txtSatTwo"
        Me.txtSatTwo.Size = New System.Drawing.Size(138, 21)
        Me.txtSatTwo.TabIndex = 2
        '
        'UltraLabel8
        '
        Me.UltraLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel8.Location = New System.Drawing.Point(6, 71)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel8.TabIndex = 13
        Me.UltraLabel8.Text = "Two Times Hours :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtMYOB)
        Me.GroupBox2.Controls.Add(Me.txtDescription)
        Me.GroupBox2.Controls.Add(Me.UltraLabel2)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 81)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Description"
        '
        'txtMYOB
        '
        Me.txtMYOB.Location = New System.Drawing.Point(145, 44)
        Me.txtMYOB.Name = "txtMYOB"
        Me.txtMYOB.Size = New System.Drawing.Size(165, 21)
        Me.txtMYOB.TabIndex = 1
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(32, 19)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(278, 21)
        Me.txtDescription.TabIndex = 0
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 46)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(107, 19)
        Me.UltraLabel2.TabIndex = 27
        Me.UltraLabel2.Text = "MYOB Payroll :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTwoHalf)
        Me.GroupBox1.Controls.Add(Me.UltraLabel4)
        Me.GroupBox1.Controls.Add(Me.UltraLabel1)
        Me.GroupBox1.Controls.Add(Me.txtNormal)
        Me.GroupBox1.Controls.Add(Me.UltraLabel5)
        Me.GroupBox1.Controls.Add(Me.txtHalf)
        Me.GroupBox1.Controls.Add(Me.txtTwo)
        Me.GroupBox1.Controls.Add(Me.UltraLabel6)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 130)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Weekday"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(6, 21)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Normal Hours :"
        '
        'txtNormal
        '
        Me.txtNormal.Location = New System.Drawing.Point(172, 19)
        Me.txtNormal.Name = "txtNormal"
        Me.txtNormal.Size = New System.Drawing.Size(138, 21)
        Me.txtNormal.TabIndex = 0
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(6, 46)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel5.TabIndex = 11
        Me.UltraLabel5.Text = "One and Half Hours :"
        '
        'txtHalf
        '
        Me.txtHalf.Location = New System.Drawing.Point(172, 44)
        Me.txtHalf.Name = "txtHalf"
        Me.txtHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtHalf.TabIndex = 1
        '
        'txtTwo
        '
        Me.txtTwo.Location = New System.Drawing.Point(172, 71)
        Me.txtTwo.Name = "txtTwo"
        Me.txtTwo.Size = New System.Drawing.Size(138, 21)
        Me.txtTwo.TabIndex = 2
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel6.Location = New System.Drawing.Point(6, 73)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(134, 19)
        Me.UltraLabel6.TabIndex = 13
        Me.UltraLabel6.Text = "Two Times Hours :"
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Fill
        UltraExplorerBarItem1.Key = "Save"
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        UltraExplorerBarItem1.Settings.AppearancesLarge.Appearance = Appearance1
        UltraExplorerBarItem1.Text = "Save"
        UltraExplorerBarItem2.Key = "Cancel"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesLarge.Appearance = Appearance2
        UltraExplorerBarItem2.Text = "Cancel"
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2})
        UltraExplorerBarGroup1.Key = "Payment"
        UltraExplorerBarGroup1.Text = "Payment"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.LargeImagesWithText
        Me.UltraExplorerBar1.ImageSizeLarge = New System.Drawing.Size(64, 64)
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(155, 652)
        Me.UltraExplorerBar1.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.ExplorerBar
        Me.UltraExplorerBar1.TabIndex = 0
        '
        'txtTwoHalf
        '
        Me.txtTwoHalf.Location = New System.Drawing.Point(172, 98)
        Me.txtTwoHalf.Name = "txtTwoHalf"
        Me.txtTwoHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtTwoHalf.TabIndex = 14
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel4.Location = New System.Drawing.Point(6, 100)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(160, 19)
        Me.UltraLabel4.TabIndex = 15
        Me.UltraLabel4.Text = "Two- Half Times Hours :"
        '
        'txtSatTwoHalf
        '
        Me.txtSatTwoHalf.Location = New System.Drawing.Point(172, 98)
        Me.txtSatTwoHalf.Name = "txtSatTwoHalf"
        Me.txtSatTwoHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtSatTwoHalf.TabIndex = 16
        '
        'UltraLabel10
        '
        Me.UltraLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel10.Location = New System.Drawing.Point(6, 100)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(160, 19)
        Me.UltraLabel10.TabIndex = 17
        Me.UltraLabel10.Text = "Two- Half Times Hours :"
        '
        'txtSunTwoHalf
        '
        Me.txtSunTwoHalf.Location = New System.Drawing.Point(172, 98)
        Me.txtSunTwoHalf.Name = "txtSunTwoHalf"
        Me.txtSunTwoHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtSunTwoHalf.TabIndex = 16
        '
        'UltraLabel14
        '
        Me.UltraLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel14.Location = New System.Drawing.Point(6, 100)
        Me.UltraLabel14.Name = "UltraLabel14"
        Me.UltraLabel14.Size = New System.Drawing.Size(160, 19)
        Me.UltraLabel14.TabIndex = 17
        Me.UltraLabel14.Text = "Two- Half Times Hours :"
        '
        'txtPublicTwoHalf
        '
        Me.txtPublicTwoHalf.Location = New System.Drawing.Point(172, 98)
        Me.txtPublicTwoHalf.Name = "txtPublicTwoHalf"
        Me.txtPublicTwoHalf.Size = New System.Drawing.Size(138, 21)
        Me.txtPublicTwoHalf.TabIndex = 16
        '
        'UltraLabel17
        '
        Me.UltraLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel17.Location = New System.Drawing.Point(6, 100)
        Me.UltraLabel17.Name = "UltraLabel17"
        Me.UltraLabel17.Size = New System.Drawing.Size(160, 19)
        Me.UltraLabel17.TabIndex = 17
        Me.UltraLabel17.Text = "Two- Half Times Hours :"
        '
        'frmPaymentTypeAddEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 656)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPaymentTypeAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payment Type Add / Edit"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtPublicNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublicOneHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublicTwo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtSunNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSunOneHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSunTwo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtSatNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatOneHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatTwo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtMYOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTwoHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSatTwoHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSunTwoHalf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublicTwoHalf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtNormal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents txtTwo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtDescription As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtMYOB As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPublicNormal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel15 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtPublicOneHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPublicTwo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSunNormal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSunOneHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSunTwo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSatNormal As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSatOneHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtSatTwo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPublicTwoHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSunTwoHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtSatTwoHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtTwoHalf As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
End Class
