<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabaseSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportOldVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdministration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCompanies = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaymentTypes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfiguration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnnouncements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDigitalOutputs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAttendance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnnualLeave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSickLeave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContactsOnSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiveData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuByJobs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJobSummary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWeekly = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuAdministration, Me.mnuAttendance, Me.mnuReports})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1024, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabaseSettings, Me.mnuImportOldVersion, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuDatabaseSettings
        '
        Me.mnuDatabaseSettings.Name = "mnuDatabaseSettings"
        Me.mnuDatabaseSettings.Text = "&Database Settings"
        '
        'mnuImportOldVersion
        '
        Me.mnuImportOldVersion.Name = "mnuImportOldVersion"
        Me.mnuImportOldVersion.Text = "&Import From Older Version"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "E&xit"
        '
        'mnuAdministration
        '
        Me.mnuAdministration.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCompanies, Me.mnuUsers, Me.mnuPaymentTypes, Me.mnuConfiguration, Me.mnuAnnouncements, Me.mnuDigitalOutputs, Me.mnuJobs})
        Me.mnuAdministration.Name = "mnuAdministration"
        Me.mnuAdministration.Text = "&Administration"
        '
        'mnuCompanies
        '
        Me.mnuCompanies.Name = "mnuCompanies"
        Me.mnuCompanies.Text = "&Companies"
        '
        'mnuUsers
        '
        Me.mnuUsers.Name = "mnuUsers"
        Me.mnuUsers.Text = "&Users"
        '
        'mnuPaymentTypes
        '
        Me.mnuPaymentTypes.Name = "mnuPaymentTypes"
        Me.mnuPaymentTypes.Text = "&Payment Types"
        '
        'mnuConfiguration
        '
        Me.mnuConfiguration.Name = "mnuConfiguration"
        Me.mnuConfiguration.Text = "C&onfiguration"
        '
        'mnuAnnouncements
        '
        Me.mnuAnnouncements.Name = "mnuAnnouncements"
        Me.mnuAnnouncements.Text = "&Announcements"
        '
        'mnuDigitalOutputs
        '
        Me.mnuDigitalOutputs.Name = "mnuDigitalOutputs"
        Me.mnuDigitalOutputs.Text = "&Digital Outputs"
        '
        'mnuJobs
        '
        Me.mnuJobs.Name = "mnuJobs"
        Me.mnuJobs.Text = "&Jobs"
        '
        'mnuAttendance
        '
        Me.mnuAttendance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnnualLeave, Me.mnuSickLeave, Me.mnuContactsOnSite})
        Me.mnuAttendance.Name = "mnuAttendance"
        Me.mnuAttendance.Text = "A&ttendance"
        '
        'mnuAnnualLeave
        '
        Me.mnuAnnualLeave.Name = "mnuAnnualLeave"
        Me.mnuAnnualLeave.Text = "&Annual Leave"
        '
        'mnuSickLeave
        '
        Me.mnuSickLeave.Name = "mnuSickLeave"
        Me.mnuSickLeave.Text = "&Sick Leave"
        '
        'mnuContactsOnSite
        '
        Me.mnuContactsOnSite.Name = "mnuContactsOnSite"
        Me.mnuContactsOnSite.Text = "&Contacts On Site"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLiveData, Me.mnuByJobs, Me.mnuJobSummary, Me.mnuWeekly})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Text = "&Reports"
        '
        'mnuLiveData
        '
        Me.mnuLiveData.Name = "mnuLiveData"
        Me.mnuLiveData.Text = "&Live Data"
        '
        'mnuByJobs
        '
        Me.mnuByJobs.Name = "mnuByJobs"
        Me.mnuByJobs.Text = "By &Jobs"
        '
        'mnuJobSummary
        '
        Me.mnuJobSummary.Name = "mnuJobSummary"
        Me.mnuJobSummary.Text = "Job &Summary"
        '
        'mnuWeekly
        '
        Me.mnuWeekly.Name = "mnuWeekly"
        Me.mnuWeekly.Text = "&Weekly"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 740)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BririBex Time and Attendance"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabaseSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportOldVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdministration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCompanies As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaymentTypes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnnouncements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDigitalOutputs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJobs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAttendance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnnualLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSickLeave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContactsOnSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLiveData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuByJobs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuJobSummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWeekly As System.Windows.Forms.ToolStripMenuItem
End Class
