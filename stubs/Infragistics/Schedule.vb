' Stand-in for the Infragistics WinForms controls: UltraCalendarCombo (a DateTimePicker) and
' the week view, calendar info and look components, which are kept but draw nothing.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
    ''' <summary>
    ''' DateButton holds nothing and DateButtonsCollection.Add discards its argument. Buttons added
    ''' through DateButtons therefore never appear in the dropdown, unlike the Infragistics combo,
    ''' which shows them.
    ''' </summary>
    Public Class DateButton
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule

    Public Enum ViewStyle
        [Default]
        Standard
        Office2000
        Office2003
        Office2007
    End Enum

    <Flags()>
    Public Enum CalendarInfoCategories
        None = 0
        All = 1023
    End Enum

    Public Class DateButtonsCollection
        Public Sub Add(ByVal button As CalendarCombo.DateButton)
        End Sub
    End Class

    ''' <summary>A date picker; Value is the chosen date.</summary>
    Public Class UltraCalendarCombo
        Inherits DateTimePicker
        Implements ISupportInitialize
        Private m_appearance As Appearance

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        Public ReadOnly Property DateButtons As New DateButtonsCollection
        Public Property NonAutoSizeHeight As Integer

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

        Public Shadows Property Value As Object
            Get
                Return MyBase.Value
            End Get
            Set(ByVal v As Object)
                ' Nothing or DBNull leaves the previous date in place here, whereas the
                ' Infragistics combo can hold and show an empty value.
                If v Is Nothing OrElse v Is DBNull.Value Then Return
                MyBase.Value = CDate(v)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BindingsInfo
        Public Property BindingContextControl As Control
    End Class

    Public Class UltraCalendarInfo
        Inherits Component
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property DataBindingsForAppointments As New BindingsInfo
        Public ReadOnly Property DataBindingsForOwners As New BindingsInfo
        Public Property SaveSettingsCategories As CalendarInfoCategories
    End Class

    Public Class UltraCalendarLook
        Inherits Component
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Property MonthHeaderAppearance As New Appearance
        Public Property ViewStyle As ViewStyle
    End Class

    Public Class UltraWeekView
        Inherits Panel
        Implements ISupportInitialize
        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
