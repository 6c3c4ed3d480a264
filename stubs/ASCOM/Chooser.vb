' Stands in for the ASCOM Platform's Chooser: a plain dialog in which the driver's ProgID is typed.
Namespace Utilities
    Public Class Chooser
        Public Property DeviceType As String

        ''' <summary>Returns the ProgID entered, or "" when the dialog is cancelled.</summary>
        Public Function Choose(ByVal ProgID As String) As String
            Return Interaction.InputBox("Driver ProgID:", DeviceType, ProgID)
        End Function
    End Class
End Namespace
