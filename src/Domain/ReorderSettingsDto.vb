Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The settings of one run: the chosen categories, the period, the five multipliers and the items.
    ''' </summary>
    Public Class ReorderSettingsDto
        Public Property ReorderMedCat As New List(Of String)
        Public Property ReorderFromDate As Date
        Public Property ReorderToDate As Date
        Public Property ReorderMin As Double
        Public Property ReorderMax As Double
        Public Property ReorderRMin As Double
        Public Property ReorderRMed As Double
        Public Property ReorderRMax As Double
        Public Property ReordeItem As New List(Of ReorderSettingsItemDto)
    End Class

    ''' <summary>
    ''' One item's settings: its code, its minimum and maximum stock and its three reorder levels.
    ''' </summary>
    Public Class ReorderSettingsItemDto
        Public Property ReorderItCode As String
        Public Property ReorderMin As Double
        Public Property ReorderMax As Double
        Public Property ReorderRMin As Double
        Public Property ReorderRMed As Double
        Public Property ReorderRMax As Double
    End Class

End Namespace
