' Stand-in for the Infragistics WinForms controls: UltraCombo, a ComboBox listing the bound
' rows by DisplayMember, with Value taken from ValueMember.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' An ordinary ComboBox stands in for the grid-style dropdown. DataBind copies the source's
    ''' rows into Rows and a DataRowView list, and the list shows only one display column. Value
    ''' reads the ValueMember of the chosen row, or keeps a value that matches no row. Validating
    ''' raises ItemNotInList for typed text that fits no row. CheckedListSettings is only stored, so
    ''' no check boxes appear, unlike the Infragistics combo, which uses it to show checkable rows.
    ''' </summary>
    Public Class CheckedListSettings
        Public Property CheckStateMember As String
    End Class

    Public Class UltraCombo
        Inherits ComboBox
        Implements ISupportInitialize, IValueList, IRowOwner

        Private m_source As Object
        Private m_valueMember As String = ""
        Private m_displayMember As String = ""
        Private m_table As DataTable
        Private ReadOnly m_layout As New UltraGridLayout
        Private ReadOnly m_rows As New RowsCollection
        ' A value set that matches no row is kept so Value still returns it.
        Private m_value As Object

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        ''' <summary>Raised when the user leaves the combo with typed text that matches no row.</summary>
        Public Event ItemNotInList As EventHandler(Of ValidationErrorEventArgs)

        Public ReadOnly Property CheckedListSettings As New CheckedListSettings

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return m_layout
            End Get
        End Property

        ''' <summary>
        ''' Setting DataSource only stores it and nothing is shown until DataBind runs, whereas the
        ''' Infragistics combo binds as soon as its DataSource is set.
        ''' </summary>
        Public Shadows Property DataSource As Object
            Get
                Return m_source
            End Get
            Set(ByVal value As Object)
                m_source = value
            End Set
        End Property

        Public Shadows Property ValueMember As String
            Get
                Return m_valueMember
            End Get
            Set(ByVal value As String)
                m_valueMember = If(value, "")
            End Set
        End Property

        Public Shadows Property DisplayMember As String
            Get
                Return m_displayMember
            End Get
            Set(ByVal value As String)
                m_displayMember = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return m_rows
            End Get
        End Property

        Private ReadOnly Property ValueColumn As String
            Get
                Return If(m_valueMember <> "", m_valueMember, DisplayColumn)
            End Get
        End Property

        Private ReadOnly Property DisplayColumn As String
            Get
                If m_displayMember <> "" Then Return m_displayMember
                If m_valueMember <> "" Then Return m_valueMember
                Return If(m_table IsNot Nothing AndAlso m_table.Columns.Count > 0, m_table.Columns(0).ColumnName, "")
            End Get
        End Property

        ''' <summary>Shows the source's rows; raises InitializeLayout. The chosen value (also one set
        ''' before binding) stays chosen when the new rows hold it (combos sharing one reloaded list
        ''' keep their choice); otherwise no row is chosen afterwards.</summary>
        Public Sub DataBind()
            Dim kept As Object = Nothing
            Try
                kept = Value
            Catch ex As Exception
            End Try
            m_table = TableOf(m_source)
            m_layout.Bands.Clear()
            m_rows.Clear()
            m_value = Nothing
            Dim view = ViewOf(m_source)
            If m_table IsNot Nothing Then
                Dim band As New UltraGridBand(m_table, 0, m_layout.BandOverride(0))
                m_layout.Bands.Add(band)
                For Each drv As DataRowView In view
                    m_rows.Add(New UltraGridRow(band, drv.Row, Me))
                Next
            End If
            Try
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(m_layout))
            Finally
                MyBase.DataSource = Nothing
                If view IsNot Nothing Then
                    MyBase.DisplayMember = DisplayColumn
                    MyBase.ValueMember = ValueColumn
                    MyBase.DataSource = view
                End If
                SelectedIndex = -1
                SelectedIndex = -1
                Text = ""
                If kept IsNot Nothing AndAlso IndexOfValue(kept) >= 0 Then SelectedIndex = IndexOfValue(kept)
                Dim w = 0
                If m_layout.Bands.Count > 0 Then
                    For Each c In m_layout.Bands(0).Columns
                        If Not c.Hidden Then w += If(c.Width > 0, c.Width, 100)
                    Next
                End If
                DropDownWidth = Math.Max(Width, w)
            End Try
        End Sub

        Private Function IndexOfValue(ByVal value As Object) As Integer
            For i = 0 To Items.Count - 1
                Dim drv = TryCast(Items(i), DataRowView)
                If drv IsNot Nothing AndAlso SameValue(drv(ValueColumn), value) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>The chosen row's ValueMember value; Nothing until a row is chosen
        ''' (typed text that matches no row gives that text).</summary>
        Public Property Value As Object
            Get
                Dim drv = TryCast(SelectedItem, DataRowView)
                If SelectedIndex >= 0 AndAlso drv IsNot Nothing Then Return drv(ValueColumn)
                If m_value IsNot Nothing Then Return m_value
                If Text <> "" Then Return Text
                Return Nothing
            End Get
            Set(ByVal v As Object)
                Dim i = IndexOfValue(v)
                If i >= 0 Then
                    SelectedIndex = i
                    m_value = Nothing
                Else
                    ' Under Mono a bound combo takes -1 only when it is set twice (as in DataBind).
                    SelectedIndex = -1
                    SelectedIndex = -1
                    Text = ""
                    m_value = If(v Is DBNull.Value, Nothing, v)
                End If
            End Set
        End Property

        Protected Overrides Sub OnTextUpdate(ByVal e As EventArgs)
            m_value = Nothing
            MyBase.OnTextUpdate(e)
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            MyBase.OnValidating(e)
            If m_table Is Nothing Then Return
            Dim typed = Text
            If typed = "" Then Return
            If SelectedIndex >= 0 AndAlso String.Equals(GetItemText(SelectedItem), typed, StringComparison.OrdinalIgnoreCase) Then Return
            Dim i = FindStringExact(typed)
            If i >= 0 Then
                SelectedIndex = i
                Return
            End If
            If SelectedIndex <> -1 Then SelectedIndex = -1
            If Text <> typed Then Text = typed
            RaiseEvent ItemNotInList(Me, New ValidationErrorEventArgs())
        End Sub

        Public Function GetText(ByVal value As Object) As String Implements IValueList.GetText
            If m_table IsNot Nothing AndAlso m_table.Columns.Contains(ValueColumn) AndAlso m_table.Columns.Contains(DisplayColumn) Then
                For Each r As DataRow In m_table.Rows
                    If r.RowState <> DataRowState.Deleted AndAlso SameValue(r(ValueColumn), value) Then Return Convert.ToString(r(DisplayColumn))
                Next
            End If
            Return Convert.ToString(value)
        End Function

        Friend Function GetCellValue(ByVal row As DataRow, ByVal column As UltraGridColumn) As Object Implements IRowOwner.GetCellValue
            Return row(column.Key)
        End Function

        Friend Sub SetCellValue(ByVal row As DataRow, ByVal column As UltraGridColumn, ByVal value As Object) Implements IRowOwner.SetCellValue
            row(column.Key) = If(value, DBNull.Value)
        End Sub

        Friend Sub ActivateRow(ByVal row As UltraGridRow) Implements IRowOwner.ActivateRow
            For i = 0 To Items.Count - 1
                Dim drv = TryCast(Items(i), DataRowView)
                If drv IsNot Nothing AndAlso drv.Row Is row.DataRow Then
                    SelectedIndex = i
                    m_value = Nothing
                    Return
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
