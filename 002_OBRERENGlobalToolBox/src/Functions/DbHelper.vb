Namespace Functions
    ''' <summary>
    ''' Helpers for reading database rows.
    ''' </summary>
    Public Class DbHelper
        ''' <summary>
        ''' True for the bookkeeping columns of a row (keys ending in ID, Created.../Modified...,
        ''' Hash, rguid), which callers skip when they collect a row's value columns.
        ''' </summary>
        Public Shared Function CheckColumnName(ColumnName As String) As Boolean
            Dim name As String = ColumnName.ToLower
            Return name.EndsWith("id") OrElse name.StartsWith("created") OrElse name.StartsWith("modified") _
                OrElse name = "hash" OrElse name = "rguid"
        End Function
    End Class
End Namespace
