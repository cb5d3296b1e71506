' Stand-in for the Infragistics WinForms controls: label, button, text and check editors,
' built on Label, Button, TextBox and CheckBox.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.Misc

    ''' <summary>
    ''' Each control here derives from a standard WinForms control and so has that control's members
    ''' and drawing, whereas the real Infragistics controls are not subclasses of Label, Button,
    ''' TextBox or CheckBox.
    ''' </summary>
    Public Class UltraLabel
        Inherits Label
        Private m_appearance As Appearance

        Public Property Appearance As Appearance
            Get
                If m_appearance Is Nothing Then m_appearance = New Appearance
                Return m_appearance
            End Get
            Set(ByVal value As Appearance)
                m_appearance = value
                If value IsNot Nothing Then value.ApplyTo(Me)
            End Set
        End Property
    End Class

    Public Class UltraButton
        Inherits Button
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinEditors

    Public Class UltraTextEditor
        Inherits TextBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UltraCheckEditor
        Inherits CheckBox
        Implements ISupportInitialize
        Private m_appearance As Appearance

        Public Shadows Property Appearance As Appearance
            Get
                If m_appearance Is Nothing Then m_appearance = New Appearance
                Return m_appearance
            End Get
            Set(ByVal value As Appearance)
                m_appearance = value
                If value IsNot Nothing Then value.ApplyTo(Me)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Arguments of UltraCombo.ItemNotInList, raised for typed text that matched no row.</summary>
    Public Class ValidationErrorEventArgs
        Inherits EventArgs
    End Class

End Namespace
