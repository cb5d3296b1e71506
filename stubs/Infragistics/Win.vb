' Stand-in for the Infragistics WinForms controls: shared appearance types and enums
' (namespace Infragistics.Win), built on the standard WinForms classes.
Imports System.ComponentModel

Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        None
        Dotted
        Dashed
        Solid
        Inset
        Raised
        InsetSoft
        RaisedSoft
        Rounded1
        Rounded1Etched
        Rounded3
        Rounded4
        Rounded4Thick
        SolidAutoErase
    End Enum

    Public Enum GradientStyle
        [Default]
        None
        Vertical
        Horizontal
        BackwardDiagonal
        ForwardDiagonal
        Elliptical
    End Enum

    Public Enum GradientAlignment
        [Default]
        Element
        Client
        Form
    End Enum

    Public Enum HAlign
        [Default]
        Left
        Center
        Right
    End Enum

    Public Enum HeaderStyle
        [Default]
        Standard
        WindowsXPCommand
        XPThemed
    End Enum

    Public Enum TextTrimming
        [Default]
        None
        Character
        Word
        EllipsisCharacter
        EllipsisWord
    End Enum

    ''' <summary>Font settings of an Appearance; unset values keep the control's font.</summary>
    Public Class FontData
        ''' <summary>
        ''' Only the name, size and boldness are kept here, whereas the Infragistics FontData also
        ''' has italic, underline and strikeout settings.
        ''' </summary>
        Public Property Name As String
        Public Property SizeInPoints As Single
        Public Property Bold As DefaultableBoolean

        Friend Function Apply(ByVal baseFont As Font) As Font
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            If String.IsNullOrEmpty(Name) AndAlso SizeInPoints <= 0 AndAlso Bold = DefaultableBoolean.Default Then Return baseFont
            Dim style As FontStyle = baseFont.Style
            If Bold = DefaultableBoolean.True Then style = style Or FontStyle.Bold
            If Bold = DefaultableBoolean.False Then style = style And Not FontStyle.Bold
            Return New Font(If(String.IsNullOrEmpty(Name), baseFont.FontFamily.Name, Name),
                            If(SizeInPoints > 0, SizeInPoints, baseFont.SizeInPoints), style, GraphicsUnit.Point)
        End Function
    End Class

    ''' <summary>Look settings. Colours, font, image and alignment are applied; gradients,
    ''' borders and trimming are kept but not drawn.</summary>
    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property Image As Object
        Public Property TextHAlign As HAlign
        Public Property TextTrimming As TextTrimming
        Public ReadOnly Property FontData As New FontData

        Public Property TextHAlignAsString As String
            Get
                Return TextHAlign.ToString()
            End Get
            Set(ByVal value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property

        Friend ReadOnly Property ImageValue As Image
            Get
                Return TryCast(Image, Image)
            End Get
        End Property

        ''' <summary>Copies what maps straight onto a WinForms control.</summary>
        Friend Sub ApplyTo(ByVal c As Control)
            If c Is Nothing Then Return
            If Not BackColor.IsEmpty Then c.BackColor = BackColor
            If Not ForeColor.IsEmpty Then c.ForeColor = ForeColor
            c.Font = FontData.Apply(c.Font)
            If TypeOf c Is Label Then
                Dim l = DirectCast(c, Label)
                If ImageValue IsNot Nothing Then l.Image = ImageValue
                If TextHAlign <> HAlign.Default Then l.TextAlign = ToContentAlignment(TextHAlign)
            ElseIf TypeOf c Is ButtonBase Then
                Dim b = DirectCast(c, ButtonBase)
                If ImageValue IsNot Nothing Then b.Image = ImageValue
                If TextHAlign <> HAlign.Default Then b.TextAlign = ToContentAlignment(TextHAlign)
            End If
        End Sub

        Friend Shared Function ToContentAlignment(ByVal h As HAlign) As ContentAlignment
            Dim col As Integer = If(h = HAlign.Center, 1, If(h = HAlign.Right, 2, 0))
            ' This stub has no TextVAlign, so text always sits on the middle row: Center gives 1
            ' << 5 = 32 (MiddleCenter), Right gives 64 (MiddleRight), and any other value gives 16
            ' (MiddleLeft).
            Return CType(1 << (4 + col), ContentAlignment)
        End Function

        Friend Shared Function ToCellAlignment(ByVal h As HAlign) As DataGridViewContentAlignment
            Select Case h
                Case HAlign.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HAlign.Right : Return DataGridViewContentAlignment.MiddleRight
                Case HAlign.Left : Return DataGridViewContentAlignment.MiddleLeft
            End Select
            Return DataGridViewContentAlignment.NotSet
        End Function
    End Class

    ''' <summary>A list that turns a stored value into the text shown for it.</summary>
    Public Interface IValueList
        Function GetText(ByVal value As Object) As String
    End Interface

End Namespace

Namespace Infragistics.Excel
    ''' <summary>Workbook formats; the grid exporter writes Excel 97-2003 (.xls).</summary>
    Public Enum WorkbookFormat
        ''' <summary>
        ''' Only the .xls format is declared here, whereas the Infragistics enum also has the Excel
        ''' 2007 formats.
        ''' </summary>
        Excel97To2003
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinDataSource
    ''' <summary>Placeholder component; the program only imports this namespace.</summary>
    Public Class UltraDataSource
        Inherits Component
    End Class
End Namespace
