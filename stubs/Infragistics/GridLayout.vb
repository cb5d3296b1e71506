' Stand-in for the Infragistics WinForms controls: the grid layout model (layout, override,
' bands, columns, rows, cells, event arguments and enums) shared by UltraGrid and UltraCombo.
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinGrid

    Public Enum ScrollStyle
        [Default]
        Deferred
        Immediate
    End Enum

    Public Enum ScrollBounds
        [Default]
        ScrollToLastItem
        ScrollToFill
    End Enum

    Public Enum HeaderClickAction
        [Default]
        [Select]
        SortSingle
        SortMulti
    End Enum

    Public Enum CellClickAction
        [Default]
        Edit
        RowSelect
        CellSelect
        EditAndSelectText
    End Enum

    Public Enum ViewStyleBand
        Vertical
        Horizontal
        OutlookGroupBy
    End Enum

    Public Enum AllowAddNew
        [Default]
        No
        Yes
    End Enum

    Public Enum RowSizing
        [Default]
        Fixed
        Free
        AutoFixed
        AutoFree
    End Enum

    Public Enum RowSizingArea
        [Default]
        RowSelectorsOnly
        RowBordersOnly
        EntireRow
    End Enum

    Public Enum ColumnStyle
        [Default]
        Edit
        [Date]
        Time
    End Enum

    Public Enum Activation
        AllowEdit
        ActivateOnly
        NoEdit
        Disabled
    End Enum

    Public Class GroupByBox
        Public Property Appearance As New Appearance
        Public Property BandLabelAppearance As New Appearance
        Public Property PromptAppearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Hidden As Boolean
    End Class

    ''' <summary>Default settings for rows, cells and headers.</summary>
    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As New Appearance
        Public Property ActiveRowAppearance As New Appearance
        Public Property CardAreaAppearance As New Appearance
        Public Property CellAppearance As New Appearance
        Public Property GroupByRowAppearance As New Appearance
        Public Property HeaderAppearance As New Appearance
        Public Property RowAppearance As New Appearance
        Public Property TemplateAddRowAppearance As New Appearance
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowUpdate As DefaultableBoolean
        Public Property RowSelectors As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSizing As RowSizing
        Public Property RowSizingArea As RowSizingArea
        Public Property MinRowHeight As Integer
        Public Property RowSelectorWidth As Integer
    End Class

    Public Class UltraGridLayout
        Public Property Appearance As New Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public ReadOnly Property Override As New UltraGridOverride
        ''' <summary>Bands of the bound data, filled by DataBind.</summary>
        Public ReadOnly Property Bands As New BandsCollection
        ''' <summary>Band settings written by the designer; band i's Override is used for band i.</summary>
        Public ReadOnly Property BandsSerializer As New BandsCollection

        Friend Function BandOverride(ByVal index As Integer) As UltraGridOverride
            If index < BandsSerializer.Count Then Return BandsSerializer(index).Override
            Return Nothing
        End Function
    End Class

    Public Class BandsCollection
        Inherits List(Of UltraGridBand)
    End Class

    Public Class UltraGridBand
        Private ReadOnly m_index As Integer

        ''' <summary>Designer constructor: key and parent band index (-1 for the root band).</summary>
        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            ' The key argument is dropped, and this band has no Key property, unlike the real
            ' UltraGridBand, which keeps the key it was created with.
            m_index = parentIndex + 1
        End Sub

        Friend Sub New(ByVal table As DataTable, ByVal index As Integer, ByVal settings As UltraGridOverride)
            m_index = index
            If settings IsNot Nothing Then Override = settings
            For Each dc As DataColumn In table.Columns
                Columns.Add(New UltraGridColumn(dc))
            Next
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return m_index
            End Get
        End Property
        Public ReadOnly Property Columns As New ColumnsCollection
        Public ReadOnly Property Override As New UltraGridOverride
        Public Property AutoPreviewEnabled As Boolean
    End Class

    Public Class ColumnsCollection
        Inherits List(Of UltraGridColumn)

        ''' <summary>Column by key, ignoring case; a missing key throws.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim c = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, "key")
                Return c
            End Get
        End Property
        Friend Overloads Function Find(ByVal key As String) As UltraGridColumn
            For Each c In Me
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function
        Friend Overloads Sub Add(ByVal c As UltraGridColumn)
            c.m_index = Count
            MyBase.Add(c)
        End Sub
    End Class

    Public Class ColumnHeader
        Public Property Caption As String
    End Class

    Public Class UltraGridColumn
        Friend m_index As Integer
        Friend ReadOnly DataColumn As DataColumn
        ''' <summary>The DataGridView column showing this column, once bound.</summary>
        Friend ViewColumn As DataGridViewColumn

        Friend Sub New(ByVal dc As DataColumn)
            DataColumn = dc
            Header.Caption = dc.ColumnName
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return DataColumn.ColumnName
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return m_index
            End Get
        End Property
        Public ReadOnly Property Header As New ColumnHeader
        Public Property CellAppearance As New Appearance
        Public Property Hidden As Boolean
        Public Property Width As Integer
        Public Property Format As String
        Public Property Style As ColumnStyle
        Public Property CellActivation As Activation
        ''' <summary>A list (such as an UltraCombo) whose display text is shown for the value.</summary>
        Public Property ValueList As IValueList

        Friend Function DisplayWidth() As Integer
            If ViewColumn IsNot Nothing Then Return ViewColumn.Width
            Return If(Width > 0, Width, 100)
        End Function

        Friend Sub ApplyTo(ByVal c As DataGridViewColumn)
            ViewColumn = c
            c.Tag = Me
            c.Visible = Not Hidden
            If Width > 0 Then c.Width = Width
            c.HeaderText = If(String.IsNullOrEmpty(Header.Caption), Key, Header.Caption)
            If Not String.IsNullOrEmpty(Format) Then c.DefaultCellStyle.Format = Format
            ' Only TextHAlign, ForeColor and BackColor of the cell appearance reach the
            ' DataGridView column here; the real grid applies the whole appearance, such as fonts
            ' and images, to its cells.
            Dim a = CellAppearance
            If a IsNot Nothing Then
                If a.TextHAlign <> HAlign.Default Then c.DefaultCellStyle.Alignment = Appearance.ToCellAlignment(a.TextHAlign)
                If Not a.ForeColor.IsEmpty Then c.DefaultCellStyle.ForeColor = a.ForeColor
                If Not a.BackColor.IsEmpty Then c.DefaultCellStyle.BackColor = a.BackColor
            End If
        End Sub
    End Class

    ''' <summary>What a row needs from the control that shows it.</summary>
    Friend Interface IRowOwner
        Function GetCellValue(ByVal row As DataRow, ByVal column As UltraGridColumn) As Object
        Sub SetCellValue(ByVal row As DataRow, ByVal column As UltraGridColumn, ByVal value As Object)
        Sub ActivateRow(ByVal row As UltraGridRow)
    End Interface

    Public Class UltraGridRow
        Friend ReadOnly DataRow As DataRow
        Friend ReadOnly Owner As IRowOwner

        Friend Sub New(ByVal band As UltraGridBand, ByVal row As DataRow, ByVal owner As IRowOwner)
            Me.Band = band
            DataRow = row
            Me.Owner = owner
            Cells = New CellsCollection(Me)
        End Sub

        Public ReadOnly Property Band As UltraGridBand
        Public ReadOnly Property Cells As CellsCollection

        Public Sub Activate()
            Owner.ActivateRow(Me)
        End Sub
    End Class

    Public Class RowsCollection
        Inherits List(Of UltraGridRow)
    End Class

    Public Class CellsCollection
        Private ReadOnly m_row As UltraGridRow
        Friend Sub New(ByVal row As UltraGridRow)
            m_row = row
        End Sub
        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridCell
            Get
                ' Each access builds a new UltraGridCell, so two reads of the same cell give
                ' different objects, unlike the real grid, where a row keeps one cell object per
                ' column.
                Return New UltraGridCell(m_row, m_row.Band.Columns(key))
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridCell
            Get
                Return New UltraGridCell(m_row, m_row.Band.Columns(index))
            End Get
        End Property
    End Class

    Public Class UltraGridCell
        Friend Sub New(ByVal row As UltraGridRow, ByVal column As UltraGridColumn)
            Me.Row = row
            Me.Column = column
        End Sub
        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property Column As UltraGridColumn
        ''' <summary>The cell's value; a set value goes to the bound row and is shown by the grid.</summary>
        Public Property Value As Object
            Get
                Return Row.Owner.GetCellValue(Row.DataRow, Column)
            End Get
            Set(ByVal v As Object)
                Row.Owner.SetCellValue(Row.DataRow, Column, v)
            End Set
        End Property
    End Class

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal layout As UltraGridLayout)
            Me.Layout = layout
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal row As UltraGridRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As UltraGridRow
    End Class

    Friend Module GridData
        ''' <summary>The table behind a DataSet (its first table), DataTable or DataView.</summary>
        Friend Function TableOf(ByVal source As Object) As DataTable
            If TypeOf source Is DataSet Then
                Dim ds = DirectCast(source, DataSet)
                Return If(ds.Tables.Count > 0, ds.Tables(0), Nothing)
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable)
            If TypeOf source Is DataView Then Return DirectCast(source, DataView).Table
            Return Nothing
        End Function

        ''' <summary>A DataView of the source of its own, so two controls never share a position.</summary>
        Friend Function ViewOf(ByVal source As Object) As DataView
            Dim t = TableOf(source)
            If t Is Nothing Then Return Nothing
            Dim dv = TryCast(source, DataView)
            If dv IsNot Nothing Then Return New DataView(t, dv.RowFilter, dv.Sort, dv.RowStateFilter)
            Return New DataView(t)
        End Function

        Friend Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse a Is DBNull.Value OrElse b Is DBNull.Value Then Return False
            If String.Equals(Convert.ToString(a), Convert.ToString(b)) Then Return True
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDecimal(a) = Convert.ToDecimal(b)
            Return False
        End Function

        Friend Function IsNumber(ByVal v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function
    End Module

End Namespace
