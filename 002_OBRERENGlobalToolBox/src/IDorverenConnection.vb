''' <summary>
''' Contract that takes a query and a string-to-string dictionary of values and returns a DataTable.
''' </summary>
Public Interface IDorverenConnection
    Function Load(query As String, values As Dictionary(Of String, String)) As DataTable
End Interface
