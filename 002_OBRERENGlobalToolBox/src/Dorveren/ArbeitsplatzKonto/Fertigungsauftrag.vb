' Wraps one string, ANR, set by the constructor and writable afterward.
Option Explicit On
Option Infer Off

Namespace Dorveren.ArbeitsplatzKonto

    Public Class FertigungsAuftrag
        Public Property ANR As String
        Public Sub New(anr As String)
            ' VB ignores case, so plain anr names the parameter; Me reaches the property.
            Me.ANR = anr
        End Sub

    End Class
End Namespace
