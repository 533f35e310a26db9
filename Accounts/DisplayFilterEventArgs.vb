' Carries display filter text to event handlers, which may overwrite FilterText; the raiser reads
' the final value back afterwards.
Imports System

Public Class DisplayFilterEventArgs
    Inherits EventArgs
    Private filterText_Renamed As String
    Public Sub New(ByVal filterText As String)
        filterText_Renamed = filterText
    End Sub
    Public Property FilterText() As String
        Get
            Return filterText_Renamed
        End Get
        Set(ByVal value As String)
            If filterText_Renamed = value Then
                Return
            End If
            filterText_Renamed = value
        End Set
    End Property
End Class
