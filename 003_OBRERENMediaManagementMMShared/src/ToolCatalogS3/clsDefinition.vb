Imports System.Runtime.Serialization
Imports OBREREN.Global.Enums.Definitions.Attributes

Namespace ToolCatalogS3

	Public Class clsDefinition

		''' <summary>
		''' Serialized as CategoryItem elements, each holding a CategoryName key and a Value, with
		''' no namespace (an empty contract name is refused by the serializer, so the default name is kept).
		''' </summary>
		<CollectionDataContract(ItemName:="CategoryItem", KeyName:="CategoryName", Namespace:="", ValueName:="Value")>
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
