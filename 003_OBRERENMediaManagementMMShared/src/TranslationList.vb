' Sorted dictionary that the data contract serializer writes as an element named Blub, with one
' LanguageItem per entry holding Language and Value elements.
Imports System.Runtime.Serialization

<CollectionDataContractAttribute(ItemName:="LanguageItem", KeyName:="Language", ValueName:="Value", Namespace:="", Name:="Blub")>
Public Class TranslationList(Of TKey, TValue)
    Inherits SortedList(Of TKey, TValue)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(items As TKey())
        MyBase.New()
    End Sub

End Class
