Imports System.Runtime.Serialization
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace ToolCatalogS3

	Public Class clsDefinition

		''' <summary>
		''' Serialized as CategoryItem elements, each holding a CategoryName key and a Value, with
		''' no contract name or namespace.
		''' </summary>
		<CollectionDataContract(ItemName:="CategoryItem", KeyName:="CategoryName", Name:="", Namespace:="", ValueName:="Value")>
		Public Class CategoryList(Of TKey, TValue)
			Inherits SortedList(Of TKey, TValue)

			Public Sub New()
			End Sub

			Public Sub New(ByVal items As TKey())
			End Sub

		End Class

		Public Enum CatalogSchema As Integer
			<EnumDescription("OBTAVEX")>
			OBTAVEX = 0
			<EnumDescription("WSW")>
			WSW = 1
		End Enum

	End Class

End Namespace
