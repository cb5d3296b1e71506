Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' Runs once before the tests: the program's first-run setup creates the database on the SQL Server
''' stand-in (started fresh by tests/run.sh), exactly as a first start does.
''' </summary>
<SetUpFixture>
Public Class TestSetup
    Public Shared FirstRunMessages As New List(Of String)

    <OneTimeSetUp>
    Public Sub CreateDatabaseThroughFirstRun()
        Environment.CurrentDirectory = TestContext.CurrentContext.TestDirectory
        ' A new installation: the settings as shipped, before the first start.
        clsAppConfigSettings.WriteSetting("ConnectionString", "")
        clsAppConfigSettings.WriteSetting("FirstRun", "1")
        ReadSettings()
        Using drv As New FormDriver
            drv.On("frmDatabaseConnectionLost", Sub(f) FormDriver.Click(f, "btnCreate"))
            drv.On("frmRestartScreen", Sub(f) FormDriver.Click(f, "btnExit"))
            CheckFirstTimeRun(False)
            FirstRunMessages.AddRange(drv.Messages)
        End Using
    End Sub
End Class

''' <summary>
''' Answers the program's modal dialogs from a timer, as a user would: each queued step runs once a
''' form of its type is shown; message boxes are recorded and answered with their first button.
''' </summary>
Public Class FormDriver
    Implements IDisposable
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents tmr As New Timer With {.Interval = 50}
    Public ReadOnly Messages As New List(Of String)

    Public Sub New()
        tmr.Start()
    End Sub

    Public Function [On](ByVal formName As String, ByVal action As Action(Of Form)) As FormDriver
        steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(formName, action))
        Return Me
    End Function

    Public ReadOnly Property Pending As Integer
        Get
            Return steps.Count
        End Get
    End Property

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            If Not f.Visible OrElse handled.Contains(f) Then Continue For
            If steps.Count > 0 AndAlso f.GetType().Name = steps.Peek().Key Then
                handled.Add(f)
                Dim act As Action(Of Form) = steps.Dequeue().Value
                f.BeginInvoke(New MethodInvoker(Sub() act(f)))
                Exit For
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim first As Button = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button()).FirstOrDefault(Function(b) b IsNot Nothing)
                f.BeginInvoke(New MethodInvoker(Sub() first.PerformClick()))
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Finds a control of the form by name, at any depth.</summary>
    Public Shared Function Find(ByVal f As Control, ByVal name As String) As Control
        Return f.Controls.Find(name, True).FirstOrDefault()
    End Function

    Public Shared Sub Click(ByVal f As Control, ByVal name As String)
        CType(Find(f, name), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub
End Class

Public Module Db
    ''' <summary>Runs a query on the program's database and returns its first table.</summary>
    Public Function Rows(ByVal sql As String, ParamArray args() As Object) As DataTable
        Dim ps As SqlParameter() = args.Select(Function(v, i) New SqlParameter("@p" & i, v)).ToArray()
        Return SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, sql, ps).Tables(0)
    End Function

    Public Function Scalar(ByVal sql As String, ParamArray args() As Object) As Object
        Dim t As DataTable = Rows(sql, args)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function
End Module

Public Module Grids
    ''' <summary>Clicks the first grid row that matches, as a user picks a row.</summary>
    Public Sub Pick(ByVal f As Control, ByVal match As Func(Of DataRow, Boolean), Optional ByVal grid As String = "dg")
        Application.DoEvents()
        Dim v As DataGridView = FormDriver.Find(f, grid).Controls.OfType(Of DataGridView)().First()
        Dim row As Integer = v.Rows.Cast(Of DataGridViewRow)().First(Function(r) match(CType(r.DataBoundItem, DataRowView).Row)).Index
        Dim col As Integer = v.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        GetType(DataGridView).GetMethod("OnCellMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, _
            {New DataGridViewCellMouseEventArgs(col, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub
End Module
