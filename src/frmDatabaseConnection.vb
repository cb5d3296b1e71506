Imports System.Data.SqlClient

''' <summary>
''' Edits the connection to the program's database: Test tries the typed values, Save writes the
''' ConnectionString setting (DialogResult Yes) and Cancel leaves it (No). A version other than
''' "single" can also create the database and its tables on the given server.
''' </summary>
Public Class frmDatabaseConnection
    Private strVersion As String = "single"

    Public Sub New(ByVal strSoftwareVersion As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' An empty or Nothing argument keeps the "single" default, so strVersion is never Nothing
        ' when ToLower is called on the next line.
        If Not String.IsNullOrEmpty(strSoftwareVersion) Then strVersion = strSoftwareVersion
        ' The check ignores case, so "single", "Single" and "SINGLE" all hide the Create button,
        ' and any other non-empty version shows it.
        btnCreate.Visible = Not strVersion.ToLower.Equals("single")
    End Sub

    Private Sub frmDatabaseConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Splits the current global connection string into its parts. If parsing throws, the
            ' exception is swallowed and the boxes stay as they were, so the defaults below can
            ' fill them.
            Dim cs As New SqlConnectionStringBuilder(gConnectionString)
            txtServer.Text = cs.DataSource
            txtDatabase.Text = cs.InitialCatalog
            txtLogin.Text = cs.UserID
            txtPassword.Text = cs.Password
        Catch ex As Exception
        End Try
        ' Defaults are used only for empty boxes, so a value parsed from the saved string always
        ' wins. The server falls back to a named instance on this machine, and the database falls
        ' back to the name read from settings.
        If txtServer.Text = "" Then txtServer.Text = Environment.MachineName + "\CYROFEN"
        If txtDatabase.Text = "" Then txtDatabase.Text = gStrDatabaseName
    End Sub

    Private Function GetConnectionString() As String
        ' Always builds a SQL Server login with a user ID and password, taking the four boxes
        ' exactly as typed. Persist Security Info=True keeps the password in the connection's
        ' string after it opens.
        Return "Data Source=" + txtServer.Text + ";Initial Catalog=" + txtDatabase.Text + ";Persist Security Info=True;User ID=" + txtLogin.Text + ";Password=" + txtPassword.Text
    End Function

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' Tests the typed values rather than the saved setting, so a test never changes
        ' gConnectionString.
        If TestSQLConnection(GetConnectionString()) Then
            MessageBox.Show("Connection succeeded.", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Connection failed.", "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The global changes before the setting is written. If WriteSetting throws, the
            ' running program already holds the new string while DialogResult stays unset and the
            ' form stays open.
            gConnectionString = GetConnectionString()
            clsAppConfigSettings.WriteSetting("ConnectionString", gConnectionString)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (btnSave_Click) - " & ex.Message)
        End Try
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Dim ErrorMessage As String = ""
        Dim ConnectionString As String = ""
        ' The tables step runs only after the database step returns True. The same ErrorMessage is
        ' passed to both calls and shown in whichever failure message appears.
        If CreateDatabaseForEnterprise(ErrorMessage, txtServer.Text, txtDatabase.Text, txtLogin.Text, txtPassword.Text) = False Then
            MsgBox("Failed to create Database !" + ControlChars.NewLine + ErrorMessage, MsgBoxStyle.Exclamation, "Create New Database")
        ElseIf CreateTablesForEnterprise(ErrorMessage, ConnectionString, txtServer.Text, txtDatabase.Text, txtLogin.Text, txtPassword.Text) = False Then
            MsgBox("Failed to create Tables !" + ControlChars.NewLine + ErrorMessage, MsgBoxStyle.Exclamation, "Create New Database")
        Else
            ' Nothing here writes gConnectionString or the setting, so Save must still be pressed
            ' to keep these values.
            MsgBox("Database and Tables Created.", MsgBoxStyle.Information, "Create New Database")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Leaves gConnectionString and the stored setting exactly as they were when the form
        ' opened.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub
End Class
