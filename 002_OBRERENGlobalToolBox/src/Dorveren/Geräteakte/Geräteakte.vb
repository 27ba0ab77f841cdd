' Narrows the base loader by rejecting an empty serial number before any database work.
Namespace Dorveren.Geräteakte

    Public Class Geräteakte : Inherits GeräteakteBase

        Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)
        End Sub

        Public Overloads Function Load(Seriennummer As String) As Boolean

            ' Nothing also compares equal to "" in VB, and this early return skips Clear, so
            ' earlier values stay.
            If Seriennummer = "" Then Return False
            If Not MyBase.Load(Seriennummer) Then
                Return False
            End If

            Return True

        End Function


    End Class

End Namespace
