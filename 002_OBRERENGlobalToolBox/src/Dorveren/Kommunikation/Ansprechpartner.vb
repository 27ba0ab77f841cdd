' Combines a person with its address and communication details, all loaded from one address
' number. Load reads the address first, then the person by the address's PersonNr, then the
' details with the same address number.
Namespace Dorveren.Kommunikation
    Public Class Ansprechpartner
        Inherits AnsprechpartnerBase

        Private _KomDetailBase As KomDetailBase
        Private _AnschriftBase As AnschriftBase

        Public Sub New(ConnectionString As String)
            MyBase.New(ConnectionString)

            _KomDetailBase = New KomDetailBase(ConnectionString)
            _AnschriftBase = New AnschriftBase(ConnectionString)
        End Sub

        Public ReadOnly Property KomDetails As KomDetailBase
            Get
                Return _KomDetailBase
            End Get
        End Property


        Public ReadOnly Property Anschrift As AnschriftBase
            Get
                Return _AnschriftBase
            End Get
        End Property

        Public Function Load(AdressNr As String) As Boolean
            Load = False
            ' AnschriftBase.Load returns True or throws, so an unknown address number still
            ' continues, with an empty PersonNr.
            If _AnschriftBase.Load(AdressNr) Then

                If Not MyBase.Load(_AnschriftBase.PersonNr) Then
                    Exit Function
                Else
                    _KomDetailBase.Load(AdressNr)

                End If

                Load = True
            Else

            End If
        End Function


        ''' <summary>
        ''' Shadows, not Overrides: through an AnsprechpartnerBase reference, and inside the base
        ''' Load, only the person fields are cleared.
        ''' </summary>
        Public Shadows Sub Clear()
            MyBase.Clear()
            _AnschriftBase.Clear()
            _KomDetailBase.Clear()
        End Sub
    End Class
End Namespace
