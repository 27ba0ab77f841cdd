' Base for settings containers: it carries the ClearTemp flag and a PropertyChanged event, and its
' TypeConverter attribute makes a property grid show the container as an expandable node with a
' fixed summary text.
Imports System.ComponentModel

Namespace Settings

<TypeConverter(GetType(SettingsDefinition.SettingsContainerConverter))>
Public MustInherit Class SettingsContainerBase
    Implements INotifyPropertyChanged, ISettingsContainerBase
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    Private Sub NotifyPropertyChanged(info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub


    <DisplayName("Temp leeren")>
    <Description("Definiert ob beim Programmstart der Temp Order im Shared Verzeichnis geleert werden soll.")>
    Public Property ClearTemp As Boolean Implements ISettingsContainerBase.ClearTemp

End Class
End Namespace
