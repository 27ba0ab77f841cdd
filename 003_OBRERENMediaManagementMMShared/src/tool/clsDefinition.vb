Imports System.Runtime.Serialization

Namespace tool
    ''' <summary>
    ''' Collections the tool classes hand to the web services (same pattern as
    ''' ToolCatalogS3.clsDefinition.CategoryList).
    ''' </summary>
    Public Class clsDefinition

        ''' <summary>
        ''' The machines a tool is allocated to, in the order they were added.
        ''' </summary>
        <CollectionDataContract(ItemName:="Machine", Namespace:="")>
        Public Class MachineCompatibilityList(Of T)
            Inherits List(Of T)
        End Class

        ''' <summary>
        ''' Filter values of a tool (dimension name and value), in key order.
        ''' </summary>
        <CollectionDataContract(ItemName:="FilterItem", KeyName:="Name", Namespace:="", ValueName:="Value")>
        Public Class FilterData(Of TKey, TValue)
            Inherits SortedList(Of TKey, TValue)
        End Class

        ''' <summary>
        ''' Tools keyed by MNR or KTXT, in key order.
        ''' </summary>
        <CollectionDataContract(ItemName:="Tool", KeyName:="Key", Namespace:="", ValueName:="Value")>
        Public Class ToolList(Of TKey, TValue)
            Inherits SortedList(Of TKey, TValue)
        End Class

    End Class
End Namespace
