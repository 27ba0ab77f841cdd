''' <summary>
''' Holds a category-set ID and name and loads by ID. The parameterless Load returns Nothing, which
''' is False as a Boolean, when the stored ID is -1; otherwise it passes that ID to
''' LoadFromDatabase. The overload passes the caller's ID instead, and Clear goes through ClearMe.
''' </summary>
Public Class clsCategorySetBase

    Protected _itblSpezifikationSetKategorieID As Integer = 0
    Private _strName As String = ""

    Public Overridable Function Load() As Boolean
        If _itblSpezifikationSetKategorieID = -1 Then
            Return Nothing
        Else
            Return LoadFromDatabase(_itblSpezifikationSetKategorieID)
        End If

    End Function
    Public Overridable Function Load(tblSpezifikationTypHerstellerID As Integer) As Boolean
        Return LoadFromDatabase(tblSpezifikationTypHerstellerID)
    End Function

    Private Function LoadFromDatabase(IDLoad As Object) As Boolean


    End Function

    Public Overridable Sub Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()


    End Sub

  
End Class
