' Turns a string property into a drop-down of installed printer names in a property grid. Standard
' values are both supported and exclusive, so only a listed name can be picked. The list is
' rebuilt from the system's installed printer collection each time it is requested, so newly added
' printers appear without restarting.
Imports System.ComponentModel


Namespace Settings


Public Class PrinterSelectionConverter
    Inherits StringConverter

    Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function


    Public Overrides Function GetStandardValues(context As ITypeDescriptorContext) As TypeConverter.StandardValuesCollection

        Dim myCollection As New Collections.ObjectModel.Collection(Of String)

        If Drawing.Printing.PrinterSettings.InstalledPrinters IsNot Nothing Then
            For Each p As String In Drawing.Printing.PrinterSettings.InstalledPrinters
                myCollection.Add(p)
            Next
        End If

        Return New StandardValuesCollection(myCollection)

    End Function

End Class
End Namespace
