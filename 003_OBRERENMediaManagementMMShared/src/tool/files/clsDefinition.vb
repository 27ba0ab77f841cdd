Imports OBREREN.Global.Enums.Definitions.Attributes


Namespace tool.files
  ''' <summary>
  ''' Both enums are stored as Short and only None has an explicit value, so every other member is
  ''' numbered by its position.
  ''' </summary>
  Public Class clsDefinition
    Public Const NotThemeabelString As String = "notThemeable"

    ''' <summary>
    ''' Huellenmodell = 0, Zeichnung = 1 and so on up to Din_4000_Format = 5. Inserting or
    ''' reordering a member renumbers every member after it.
    ''' </summary>
    Public Enum FileClass As Short
      <EnumDescription("Keine Auswahl")>
      None = -1

      <EnumDescription("Hüllenmodell")>
      Huellenmodell

      <EnumDescription("Zeichnung")>
      Zeichnung

      <EnumDescription("Vorlage")>
      Template

      <EnumDescription("Grafik")>
      Grafik

      <EnumDescription("View Format (3D)")>
      Viewing3D

      <EnumDescription("DIN 4000")>
      Din_4000_Format

    End Enum

    ''' <summary>
    ''' Solid = 0 up to ZIP_DIN4000_DIN26100 = 28. Append new members at the end so that existing
    ''' numbers keep their meaning.
    ''' </summary>
    Public Enum SubFileClass As Short
      <EnumDescription("Keine Auswahl")>
      None = -1

      <EnumDescription("Einteilig")>
      Solid

      <EnumDescription("Einteilig, Ausrichtung DIN4003")>
      Solid_DIN4003

      <EnumDescription("Baugruppe")>
      Assembly

      <EnumDescription("Baugruppe, Ausrichtung DIN4003")>
      Assembly_DIN4003

      <EnumDescription("Baugruppe (Einzelteile)")>
      Assembly_SolidFiles

      <EnumDescription("Baugruppe (Einzelteile), Ausrichtung DIN4003")>
      Assembly_SolidFiles_DIN4003

      <EnumDescription("Baugruppe mit Logo")>
      Assemby_Logo

      <EnumDescription("Einteilig mit Logo")>
      Solid_Logo

      <EnumDescription("Baugruppe mit Logo, Ausrichtung DIN4003")>
      Assemby_Logo_DIN4003

      <EnumDescription("Einteilig mit Logo, Ausrichtung DIN4003")>
      Solid_Logo_DIN4003

      <EnumDescription("Graustufen, Ausrichtung links oben")>
      Grey_Le

      <EnumDescription("Graustufen, Ausrichtung rechts oben")>
      Grey_Ri

      <EnumDescription("Farbe, Ausrichtung links oben")>
      Col_Le

      <EnumDescription("Farbe, Ausrichtung rechts oben")>
      Col_Ri

      <EnumDescription("Gif Animation Schaft Ausrichtung rechts")>
      Animation_Re

      <EnumDescription("Gif Animation Schaft Ausrichtung links")>
      Animation_Li

      <EnumDescription("Print on Demand Kapitel Bild farbig")>
      ToolPicturePoD_Color

      <EnumDescription("Inventor Datei")>
      Inventor

      <EnumDescription("BMG Layerstruktur")>
      BMG

      <EnumDescription("Vorschau 1260x891")>
      Preview1260x891

      <EnumDescription("Thumbnail 240x172")>
      Thumb240x172

      <EnumDescription("Geschützt ???")>
      Geschützt

      <EnumDescription("CAD Originalformat")>
      CadOriginal

      <EnumDescription("Print on Demand Kapitel Bild s/w")>
      ToolPicturePoD_Gray

      <EnumDescription("3D Bild Weblayout")>
      Picture_3D_Web

      <EnumDescription("PDF Seite ???")>
      PDF_Page

      <EnumDescription("XML Datei nach DIN4000-102")>
      XML_DIN4000_102

      <EnumDescription("DIN 4000 Container (simpel)")>
      ZIP_DIN4000_SIMPLE

      <EnumDescription("DIN 4000 Container (DIN26100)")>
      ZIP_DIN4000_DIN26100
    End Enum

  End Class

End Namespace
