Imports OBREREN.Global.Enums.Definitions.Attributes


Namespace tool.files
  ''' <summary>
  ''' Both enums are stored as Short and only None has an explicit value, so every other member is
  ''' numbered by its position.
  ''' </summary>
  Public Class clsDefinition
    ''' <summary>
    ''' The value is a Const, so its text is copied into each compiled caller, and changing it means
    ''' rebuilding every assembly that reads it, not only this one.
    ''' </summary>
    Public Const NotThemeabelString As String = "notThemeable"

    ''' <summary>
    ''' Huellenmodell = 0, Zeichnung = 1 and so on up to Din_4000_Format = 5. Inserting or
    ''' reordering a member renumbers every member after it.
    ''' </summary>
    Public Enum FileClass As Short
      ''' <summary>
      ''' With None at -1, the default value of any FileClass field or variable is 0, which is
      ''' Huellenmodell rather than None, so code that needs "nothing chosen" has to assign None
      ''' explicitly.
      ''' </summary>
      <EnumDescription("Keine Auswahl")>
      None = -1

      ''' <summary>
      ''' Huellenmodell gets 0 because each implicit value is one more than the member before it,
      ''' and None is -1.
      ''' </summary>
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

      ''' <summary>
      ''' Din_4000_Format is 5, and the members after it continue from 6 (CAD_3D) up to 14
      ''' (CADPresentation), so a stored Short of 8 reads back as Picture.
      ''' </summary>
      <EnumDescription("DIN 4000")>
      Din_4000_Format

      ' The names clsToolFile (tool files), tool.solid (file buffer) and clsTool use, appended so
      ' that the numbers above stay.
      <EnumDescription("3D CAD")>
      CAD_3D
      <EnumDescription("2D")>
      _2D
      <EnumDescription("Bild")>
      Picture
      ''' <summary>
      ''' Viewing is 9 and Viewing3D is 4, so they are separate values and a test for one does not
      ''' match the other.
      ''' </summary>
      <EnumDescription("View Format")>
      Viewing
      <EnumDescription("Sonstiges")>
      Miscellaneous
      <EnumDescription("Austauschformat")>
      Exchange
      <EnumDescription("SolidWorks Vorlage")>
      SolidWorks_Templates
      ''' <summary>
      ''' Graphic is 13 and Grafik is 3, so like Viewing and Viewing3D they never compare equal.
      ''' </summary>
      <EnumDescription("Grafik (Werkzeug)")>
      Graphic
      ''' <summary>
      ''' CADPresentation is 14, the highest FileClass value, and a member added below it would get
      ''' 15.
      ''' </summary>
      <EnumDescription("CAD Darstellung")>
      CADPresentation

    End Enum

    ''' <summary>
    ''' Solid = 0 up to ZIP_DIN4000_DIN26100 = 28. Append new members at the end so that existing
    ''' numbers keep their meaning.
    ''' </summary>
    Public Enum SubFileClass As Short
      ''' <summary>
      ''' As in FileClass, a zero-initialized SubFileClass value is Solid, not None, because Solid
      ''' takes 0.
      ''' </summary>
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

      ''' <summary>
      ''' Inventor is 17, while Autodesk_Inventor further down is 76, and the two are distinct
      ''' values.
      ''' </summary>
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

      ''' <summary>
      ''' XML_DIN4000_102 is 26 and Miscellaneous_XML_DIN4000 is 59, so a branch on one of them does
      ''' not catch the other.
      ''' </summary>
      <EnumDescription("XML Datei nach DIN4000-102")>
      XML_DIN4000_102

      <EnumDescription("DIN 4000 Container (simpel)")>
      ZIP_DIN4000_SIMPLE

      <EnumDescription("DIN 4000 Container (DIN26100)")>
      ZIP_DIN4000_DIN26100

      ' The names clsToolFile (tool files), tool.solid (file buffer) and clsTool use, appended so
      ' that the numbers above stay.
      <EnumDescription("STEP Solid")>
      STEP_Solid
      ''' <summary>
      ''' STEP_Solid, just above, is 29, so STEP_SolidDIN4000 is 30, and the STEP block runs on to
      ''' STEP_Solid_TemplateDIN4000 at 38.
      ''' </summary>
      <EnumDescription("STEP SolidDIN4000")>
      STEP_SolidDIN4000
      <EnumDescription("STEP Assembly")>
      STEP_Assembly
      <EnumDescription("STEP AssemblyDIN4000")>
      STEP_AssemblyDIN4000
      <EnumDescription("STEP Assembly Template")>
      STEP_Assembly_Template
      <EnumDescription("STEP Assembly TemplateDIN4000")>
      STEP_Assembly_TemplateDIN4000
      <EnumDescription("STEP Solid Assembly")>
      STEP_Solid_Assembly
      <EnumDescription("STEP Solid AssemblyDIN4000")>
      STEP_Solid_AssemblyDIN4000
      <EnumDescription("STEP Solid Template")>
      STEP_Solid_Template
      <EnumDescription("STEP Solid TemplateDIN4000")>
      STEP_Solid_TemplateDIN4000
      ''' <summary>
      ''' The SAT, STL and OBJ members follow the STEP block as 39 through 43.
      ''' </summary>
      <EnumDescription("SAT Solid")>
      SAT_Solid
      <EnumDescription("SAT Assembly")>
      SAT_Assembly
      <EnumDescription("STL Solid")>
      STL_Solid
      <EnumDescription("OBJ Solid")>
      OBJ_Solid
      <EnumDescription("OBJ Assembly")>
      OBJ_Assembly
      <EnumDescription("PictureColorRisikoColor")>
      PictureColorRisikoColor
      <EnumDescription("PictureColorRisikoKurz")>
      PictureColorRisikoKurz
      <EnumDescription("PictureGrayRisikoColor")>
      PictureGrayRisikoColor
      <EnumDescription("PictureGrayRisikoKurz")>
      PictureGrayRisikoKurz
      <EnumDescription("PictureGrayRisikoPreviewPoD")>
      PictureGrayRisikoPreviewPoD
      <EnumDescription("PictureWEB Preview Color")>
      PictureWEB_Preview_Color
      ''' <summary>
      ''' Preview_ColorPrintOnDemand is 50, and the two GIF members after it take 51 and 52, which
      ''' puts DXF at 53.
      ''' </summary>
      <EnumDescription("Preview ColorPrintOnDemand")>
      Preview_ColorPrintOnDemand
      <EnumDescription("3D Gif Re")>
      _3D_Gif_Re
      <EnumDescription("3D Gif Li")>
      _3D_Gif_Li
      <EnumDescription("DXF")>
      DXF
      <EnumDescription("DXF BMG")>
      DXF_BMG
      <EnumDescription("PreviewPicture")>
      PreviewPicture
      <EnumDescription("PreviewPicture ThumbPreview")>
      PreviewPicture_ThumbPreview
      <EnumDescription("PDF PNG")>
      PDF_PNG
      <EnumDescription("PDF MMTQ Korrektur")>
      PDF_MMTQ_Korrektur
      <EnumDescription("Miscellaneous XML DIN4000")>
      Miscellaneous_XML_DIN4000
      <EnumDescription("Miscellaneous ZIP DIN4000 SIMPLE")>
      Miscellaneous_ZIP_DIN4000_SIMPLE
      <EnumDescription("Miscellaneous ZIP DIN4000 DIN26100")>
      Miscellaneous_ZIP_DIN4000_DIN26100
      ''' <summary>
      ''' Part is 62 and Part_4003 is 63, values separate from Solid (0) and Solid_DIN4003 (1).
      ''' </summary>
      <EnumDescription("Part")>
      Part
      <EnumDescription("Part 4003")>
      Part_4003
      ''' <summary>
      ''' Assembly_4003 is 64, a different value from Assembly_DIN4003 at 3, so comparing one
      ''' against the other is always false.
      ''' </summary>
      <EnumDescription("Assembly 4003")>
      Assembly_4003
      <EnumDescription("Assembly using Solid")>
      Assembly_using_Solid
      <EnumDescription("Assembly using Solid 4003")>
      Assembly_using_Solid_4003
      ''' <summary>
      ''' The four SW_Template members occupy 67 through 70, in the order SLDPRT, SLDPRT_4003,
      ''' SLDASM, SLDASM_4003.
      ''' </summary>
      <EnumDescription("SW Template SLDPRT")>
      SW_Template_SLDPRT
      <EnumDescription("SW Template SLDPRT 4003")>
      SW_Template_SLDPRT_4003
      <EnumDescription("SW Template SLDASM")>
      SW_Template_SLDASM
      <EnumDescription("SW Template SLDASM 4003")>
      SW_Template_SLDASM_4003
      ''' <summary>
      ''' The Snapshot members take 71 through 74, separate from Grey_Le (10), Grey_Ri (11), Col_Le
      ''' (12) and Col_Ri (13).
      ''' </summary>
      <EnumDescription("Snapshot Colored L")>
      Snapshot_Colored_L
      <EnumDescription("Snapshot Colored R")>
      Snapshot_Colored_R
      <EnumDescription("Snapshot GrayScale L")>
      Snapshot_GrayScale_L
      <EnumDescription("Snapshot GrayScale R")>
      Snapshot_GrayScale_R
      <EnumDescription("CADDrawing")>
      CADDrawing
      <EnumDescription("Autodesk Inventor")>
      Autodesk_Inventor
      <EnumDescription("Dassault Solid Edge")>
      Dassault_Solid_Edge
      <EnumDescription("Dassault Solidworks")>
      Dassault_Solidworks
      ''' <summary>
      ''' Step_File is 79, the highest SubFileClass value, and it is distinct from the STEP_ members
      ''' at 29 through 38, so a member appended after it would get 80.
      ''' </summary>
      <EnumDescription("Step File")>
      Step_File
    End Enum

  End Class

End Namespace
