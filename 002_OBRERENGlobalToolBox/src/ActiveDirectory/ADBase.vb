' Wraps one directory searcher bound to a fixed LDAP root. Search runs a filter built by the
' caller and returns all hits. GetProperty and GetPropertyArray then read one attribute from a
' single result as text. They return an empty string or an empty list when the result, its
' property collection or the attribute is absent.
Imports System.DirectoryServices

Namespace ActiveDirectory
    Public Class ADBase
        Dim DirEntry As System.DirectoryServices.DirectoryEntry = New DirectoryEntry("LDAP://dc01.corp.example")
        ''' <summary>
        ''' The searcher is bound to DirEntry and reused by every Search call on this instance, so
        ''' each call overwrites the previous filter.
        ''' </summary>
        Dim DirSeacher As System.DirectoryServices.DirectorySearcher = New DirectorySearcher(DirEntry)
        Public Function GetProperty(SearchResult As SearchResult, PropertyName As String) As String
            Dim strResultValue As String = ""
            If IsNothing(SearchResult) Then
            ElseIf IsNothing(SearchResult.Properties) Then
            ElseIf SearchResult.Properties.Contains(PropertyName) Then
                ' Only the first value is returned, and any further values of a multi-valued
                ' attribute are ignored.
                strResultValue = SearchResult.Properties(PropertyName).Item(0).ToString
            Else
            End If
            Return strResultValue
        End Function
        Public Function GetPropertyArray(SearchResult As SearchResult, PropertyName As String) As List(Of String)
            Dim ListResult As New List(Of String)
            If IsNothing(SearchResult) Then
            ElseIf IsNothing(SearchResult.Properties) Then
            ElseIf SearchResult.Properties.Contains(PropertyName) Then
                ' Null values are skipped in both branches. A property with no values falls
                ' through, so the caller gets an empty list rather than Nothing.
                If SearchResult.Properties(PropertyName).Count > 1 Then
                    For i As Integer = 0 To SearchResult.Properties(PropertyName).Count - 1
                        If IsNothing(SearchResult.Properties(PropertyName).Item(i)) Then Continue For
                        ListResult.Add(SearchResult.Properties(PropertyName).Item(i).ToString)
                    Next
                ElseIf SearchResult.Properties(PropertyName).Count = 1 Then
                    If IsNothing(SearchResult.Properties(PropertyName).Item(0)) Then
                    Else
                        ListResult.Add(SearchResult.Properties(PropertyName).Item(0).ToString)
                    End If
                Else
                End If
            Else
            End If
            Return ListResult
        End Function
        Public Function Search(Filter As String) As System.DirectoryServices.SearchResultCollection
            Dim ResultCol As System.DirectoryServices.SearchResultCollection = Nothing
            DirSeacher.Filter = Filter
            ' The caller owns the returned collection and must dispose it, as Load does.
            ResultCol = DirSeacher.FindAll
            Return ResultCol
        End Function

    End Class

End Namespace
