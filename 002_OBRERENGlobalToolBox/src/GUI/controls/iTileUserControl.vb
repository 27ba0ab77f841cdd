' Contract for controls with a SingleInstance flag and a Tile_Closing hook.
Namespace GUI.controls
Public Interface iTileUserControl
    Property SingleInstance As Boolean
    Sub Tile_Closing()
End Interface
End Namespace
