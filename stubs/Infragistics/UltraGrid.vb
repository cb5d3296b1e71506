' Stand-in for the Infragistics WinForms controls: UltraGrid, shown with DataGridViews.
' Band 0 (the first table) fills the control; when that table has a child relation, band 1
' (the active parent row's child rows) is shown in a second grid below it.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' DataGridViews stand in for the hierarchical grid. DataBind builds band 0 from the source's
    ''' table and band 1 from that table's first child relation, and raises InitializeLayout and
    ''' then InitializeRow for each row. BindViews then binds the main view, and the lower view
    ''' shows the child rows of one parent at a time. Clicks and arrow keys set ActiveRow and, in
    ''' the main view, switch that parent. Values a column cannot hold are kept aside in m_shown and
    ''' displayed in place of the stored value.
    ''' </summary>
    Public Class UltraGrid
        Inherits Panel
        Implements ISupportInitialize, IRowOwner

        Friend ReadOnly MainView As DataGridView = NewView()
        Friend ReadOnly ChildView As DataGridView = NewView()
        Private ReadOnly m_splitter As New Splitter With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly m_layout As New UltraGridLayout
        Private m_dataSource As Object
        Private m_relation As DataRelation
        Private m_childOf As DataRow
        Private m_active As UltraGridRow
        ''' <summary>Values set on cells that the bound column cannot hold (text in a number
        ''' column): kept here and shown instead of the stored value.</summary>
        Private ReadOnly m_shown As New Dictionary(Of DataRow, Dictionary(Of String, Object))

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event InitializeRow As EventHandler(Of InitializeRowEventArgs)
        Public Event InitializePrint As EventHandler(Of CancelablePrintEventArgs)

        Public Sub New()
            ChildView.Dock = DockStyle.Bottom
            ChildView.Visible = False
            Controls.Add(MainView)
            Controls.Add(m_splitter)
            Controls.Add(ChildView)
            BorderStyle = BorderStyle.FixedSingle
            For Each v In {MainView, ChildView}
                AddHandler v.CellFormatting, AddressOf View_CellFormatting
                AddHandler v.CellMouseDown, AddressOf View_CellMouseDown
                AddHandler v.KeyUp, AddressOf View_KeyUp
                AddHandler v.DataBindingComplete, AddressOf View_DataBindingComplete
            Next
        End Sub

        ''' <summary>
        ''' Both views are read-only and allow no adding or deleting of rows, so users cannot edit
        ''' cells here as they can by default in an Infragistics grid.
        ''' </summary>
        Private Shared Function NewView() As DataGridView
            Return New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .MultiSelect = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = SystemColors.Window,
                .BorderStyle = BorderStyle.None, .AutoGenerateColumns = True}
        End Function

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return m_layout
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal value As Object)
                ' Setting DataSource only stores it; nothing is shown until DataBind runs, whereas
                ' the Infragistics grid binds when its DataSource is set.
                m_dataSource = value
            End Set
        End Property

        ''' <summary>The row the user last picked (band 0 or band 1); Nothing until then.</summary>
        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                Return m_active
            End Get
        End Property

        ''' <summary>Builds the bands, raises InitializeLayout and InitializeRow for every row, then shows the data.</summary>
        Public Sub DataBind()
            m_active = Nothing
            m_shown.Clear()
            m_layout.Bands.Clear()
            m_relation = Nothing
            Dim table = TableOf(m_dataSource)
            If table IsNot Nothing Then
                m_layout.Bands.Add(New UltraGridBand(table, 0, m_layout.BandOverride(0)))
                ' Only the first child relation becomes a band, and its rows appear in a separate
                ' grid rather than under expandable parent rows. The Infragistics grid shows every
                ' child relation as its own band nested under the parents.
                If table.ChildRelations.Count > 0 Then
                    m_relation = table.ChildRelations(0)
                    m_layout.Bands.Add(New UltraGridBand(m_relation.ChildTable, 1, m_layout.BandOverride(1)))
                End If
            End If
            Try
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(m_layout))
                If table IsNot Nothing Then
                    For Each r As DataRow In table.Select()
                        ' InitializeRow fires only here, once per row during DataBind. The
                        ' Infragistics grid also raises it for rows added or changed later.
                        RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(New UltraGridRow(m_layout.Bands(0), r, Me)))
                    Next
                    If m_relation IsNot Nothing Then
                        For Each r As DataRow In table.Select()
                            For Each c In r.GetChildRows(m_relation)
                                RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(New UltraGridRow(m_layout.Bands(1), c, Me)))
                            Next
                        Next
                    End If
                End If
            Finally
                BindViews(table)
            End Try
        End Sub

        Private Sub BindViews(ByVal table As DataTable)
            ApplyViewSettings(MainView, 0)
            ApplyViewSettings(ChildView, 1)
            Dim main As BindingSource = Nothing
            If TypeOf m_dataSource Is DataSet AndAlso table IsNot Nothing Then
                main = New BindingSource(m_dataSource, table.TableName)
            ElseIf m_dataSource IsNot Nothing Then
                main = New BindingSource(m_dataSource, "")
            End If
            m_childOf = Nothing
            ChildView.DataSource = Nothing
            MainView.DataSource = main
            If m_relation IsNot Nothing Then
                If Not ChildView.Visible Then ChildView.Height = Math.Max(80, Height * 2 \ 5)
                ShowChildren()
            End If
            ChildView.Visible = m_relation IsNot Nothing
            m_splitter.Visible = ChildView.Visible
            ApplyLayout(MainView)
            ApplyLayout(ChildView)
            MainView.ClearSelection()
            ChildView.ClearSelection()
        End Sub

        ''' <summary>Shows in the lower grid the child rows of a main grid row (by default the
        ''' selected, else the current, else the first row).</summary>
        Private Sub ShowChildren(Optional ByVal index As Integer = -1)
            If m_relation Is Nothing Then Return
            If index < 0 AndAlso MainView.SelectedRows.Count > 0 Then index = MainView.SelectedRows(0).Index
            If index < 0 AndAlso MainView.CurrentRow IsNot Nothing Then index = MainView.CurrentRow.Index
            If index < 0 OrElse index >= MainView.Rows.Count Then index = 0
            Dim drv As DataRowView = Nothing
            If index < MainView.Rows.Count Then drv = TryCast(MainView.Rows(index).DataBoundItem, DataRowView)
            Dim parent = If(drv Is Nothing, Nothing, drv.Row)
            If parent Is m_childOf AndAlso ChildView.DataSource IsNot Nothing Then Return
            m_childOf = parent
            ChildView.DataSource = If(drv Is Nothing, Nothing, drv.CreateChildView(m_relation))
            ApplyLayout(ChildView)
            If m_active Is Nothing OrElse m_active.Band.Index <> 1 Then ChildView.ClearSelection()
        End Sub

        Private Sub ApplyViewSettings(ByVal v As DataGridView, ByVal band As Integer)
            BorderStyle = If(m_layout.BorderStyle = UIElementBorderStyle.None, BorderStyle.None, BorderStyle.FixedSingle)
            Dim o = m_layout.Override
            Dim bo = m_layout.BandOverride(band)
            v.RowHeadersVisible = o.RowSelectors <> DefaultableBoolean.False
            If bo IsNot Nothing AndAlso bo.RowSelectorWidth > 0 Then v.RowHeadersWidth = Math.Max(4, bo.RowSelectorWidth)
            If bo IsNot Nothing AndAlso bo.MinRowHeight > 0 Then v.RowTemplate.Height = bo.MinRowHeight
            If Not m_layout.Appearance.BackColor.IsEmpty Then v.BackgroundColor = m_layout.Appearance.BackColor
            If Not o.RowAppearance.BackColor.IsEmpty Then v.DefaultCellStyle.BackColor = o.RowAppearance.BackColor
            If Not o.ActiveRowAppearance.BackColor.IsEmpty Then v.DefaultCellStyle.SelectionBackColor = o.ActiveRowAppearance.BackColor
            If Not o.ActiveRowAppearance.ForeColor.IsEmpty Then v.DefaultCellStyle.SelectionForeColor = o.ActiveRowAppearance.ForeColor
            If o.HeaderAppearance.TextHAlign <> HAlign.Default Then
                v.ColumnHeadersDefaultCellStyle.Alignment = Appearance.ToCellAlignment(o.HeaderAppearance.TextHAlign)
            End If
        End Sub

        Private Function BandOf(ByVal v As DataGridView) As UltraGridBand
            Dim i = If(v Is MainView, 0, 1)
            Return If(i < m_layout.Bands.Count, m_layout.Bands(i), Nothing)
        End Function

        Private Sub ApplyLayout(ByVal v As DataGridView)
            Dim band = BandOf(v)
            If band Is Nothing Then Return
            For Each c As DataGridViewColumn In v.Columns
                Dim col = band.Columns.Find(c.DataPropertyName)
                If col IsNot Nothing Then col.ApplyTo(c)
            Next
        End Sub

        Private Sub View_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs)
            Dim v = DirectCast(sender, DataGridView)
            ApplyLayout(v)
            If m_active Is Nothing OrElse BandOf(v) IsNot m_active.Band Then v.ClearSelection()
        End Sub

        Private Function RowAt(ByVal v As DataGridView, ByVal index As Integer) As UltraGridRow
            If index < 0 OrElse index >= v.Rows.Count Then Return Nothing
            Dim drv = TryCast(v.Rows(index).DataBoundItem, DataRowView)
            Dim band = BandOf(v)
            If drv Is Nothing OrElse band Is Nothing Then Return Nothing
            Return New UltraGridRow(band, drv.Row, Me)
        End Function

        Private Sub View_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            Dim r = RowAt(DirectCast(sender, DataGridView), e.RowIndex)
            If r IsNot Nothing Then m_active = r
            If r IsNot Nothing AndAlso sender Is MainView Then ShowChildren(e.RowIndex)
        End Sub

        Private Sub View_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Space
                    Dim v = DirectCast(sender, DataGridView)
                    If v.CurrentRow IsNot Nothing Then
                        Dim r = RowAt(v, v.CurrentRow.Index)
                        If r IsNot Nothing Then m_active = r
                        If r IsNot Nothing AndAlso v Is MainView Then ShowChildren(v.CurrentRow.Index)
                    End If
            End Select
        End Sub

        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim v = DirectCast(sender, DataGridView)
            Dim col = TryCast(v.Columns(e.ColumnIndex).Tag, UltraGridColumn)
            If col Is Nothing Then Return
            Dim drv = TryCast(v.Rows(e.RowIndex).DataBoundItem, DataRowView)
            If drv Is Nothing Then Return
            If col.ValueList IsNot Nothing OrElse HasShown(drv.Row, col.Key) Then
                e.Value = DisplayText(drv.Row, col)
                e.FormattingApplied = True
            End If
        End Sub

        Private Function HasShown(ByVal row As DataRow, ByVal key As String) As Boolean
            Dim d As Dictionary(Of String, Object) = Nothing
            Return m_shown.TryGetValue(row, d) AndAlso d.ContainsKey(key)
        End Function

        ''' <summary>The text the grid shows for a cell (also used for printing and export).</summary>
        Friend Function DisplayText(ByVal row As DataRow, ByVal col As UltraGridColumn) As String
            Dim v = GetCellValue(row, col)
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            If col.ValueList IsNot Nothing Then Return col.ValueList.GetText(v)
            If Not String.IsNullOrEmpty(col.Format) AndAlso TypeOf v Is IFormattable Then
                Return DirectCast(v, IFormattable).ToString(col.Format, Nothing)
            End If
            Return Convert.ToString(v)
        End Function

        Friend Function GetCellValue(ByVal row As DataRow, ByVal col As UltraGridColumn) As Object Implements IRowOwner.GetCellValue
            Dim d As Dictionary(Of String, Object) = Nothing
            If m_shown.TryGetValue(row, d) AndAlso d.ContainsKey(col.Key) Then Return d(col.Key)
            Return row(col.Key)
        End Function

        ''' <summary>Stores the value in the bound row when its column can hold it unchanged;
        ''' otherwise keeps it as the cell's shown value.</summary>
        Friend Sub SetCellValue(ByVal row As DataRow, ByVal col As UltraGridColumn, ByVal value As Object) Implements IRowOwner.SetCellValue
            Dim dc = col.DataColumn
            Dim v As Object = If(value, DBNull.Value)
            Dim stored As Boolean = False
            Try
                If v Is DBNull.Value OrElse dc.DataType Is v.GetType() OrElse dc.DataType Is GetType(String) OrElse dc.DataType Is GetType(Object) Then
                    row(dc) = If(dc.DataType Is GetType(String) AndAlso v IsNot DBNull.Value, Convert.ToString(v), v)
                    stored = True
                Else
                    Dim conv = Convert.ChangeType(v, dc.DataType)
                    If String.Equals(Convert.ToString(conv), Convert.ToString(v)) Then
                        row(dc) = conv
                        stored = True
                    End If
                End If
            Catch ex As Exception
                stored = False
            End Try
            Dim d As Dictionary(Of String, Object) = Nothing
            If stored Then
                If m_shown.TryGetValue(row, d) Then d.Remove(col.Key)
            Else
                If Not m_shown.TryGetValue(row, d) Then
                    d = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    m_shown(row) = d
                End If
                d(col.Key) = value
                MainView.Invalidate()
                ChildView.Invalidate()
            End If
        End Sub

        Friend Sub ActivateRow(ByVal row As UltraGridRow) Implements IRowOwner.ActivateRow
            ' This only records the row as active. The row is not selected or scrolled into view,
            ' unlike activating a row in the Infragistics grid.
            m_active = row
        End Sub

        Friend Sub RaiseInitializePrint(ByVal e As CancelablePrintEventArgs)
            RaiseEvent InitializePrint(Me, e)
        End Sub

        ''' <summary>Visible columns of a band in the order shown.</summary>
        Friend Function VisibleColumns(ByVal band As Integer) As List(Of UltraGridColumn)
            Dim list As New List(Of UltraGridColumn)
            If band >= m_layout.Bands.Count Then Return list
            For Each c In m_layout.Bands(band).Columns
                If Not c.Hidden Then list.Add(c)
            Next
            list.Sort(Function(a, b) If(a.ViewColumn Is Nothing OrElse b.ViewColumn Is Nothing, a.Index.CompareTo(b.Index),
                                        a.ViewColumn.DisplayIndex.CompareTo(b.ViewColumn.DisplayIndex)))
            Return list
        End Function

        ''' <summary>Band 0 rows in the order shown (the user's sort included).</summary>
        Friend Function VisibleRows() As List(Of DataRow)
            Dim list As New List(Of DataRow)
            For Each r As DataGridViewRow In MainView.Rows
                Dim drv = TryCast(r.DataBoundItem, DataRowView)
                If drv IsNot Nothing Then list.Add(drv.Row)
            Next
            Dim t = TableOf(m_dataSource)
            If list.Count = 0 AndAlso t IsNot Nothing Then list.AddRange(t.Select())
            Return list
        End Function

        Friend Function ChildRows(ByVal parent As DataRow) As DataRow()
            If m_relation Is Nothing Then Return New DataRow() {}
            Return parent.GetChildRows(m_relation)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            MainView.RowHeadersVisible = m_layout.Override.RowSelectors <> DefaultableBoolean.False
        End Sub
    End Class

End Namespace
