' Defines shared value types: structures that return several results from one call, such as an ISP
' and allocation ID pair or a wildcard search outcome with candidate KTXT strings, a sales row
' buffer, and enums for search sources and filter columns.
Imports System.Data.SqlClient


Public Structure GetISPVerwendungReturn
  Public IspID As Integer
  Public ToolAllocationID As Integer
End Structure

Public Structure WildcardSearchReturnValue
  Public MultipleResults As Boolean
  Public KTXT As Generic.List(Of String)
  Public NoSelection As Boolean
  Public AlternateSearch As MMShared.SearchCompassDORVERENReturnValue
End Structure

Public Enum SearchCompassDORVERENReturnValue
  NoResult
  Dorveren
  Compass
  Dorveren_Compass
  None
End Enum

Namespace Vertrieb
Public Structure VertriebsRowBuffer

  Public chk As Boolean
  Public Pos As Integer
  Public MNR As String
  Public KTXT As String
    Public InKatalog As Boolean
    Public KatalogURL As String
  Public InPLM As Boolean
  Public PLMFile As String
  Public HasFlyer As Boolean
    Public HasManuals As Boolean
    Public XSell As Boolean
    Public Accessoire As Boolean
End Structure
End Namespace

Public Enum FilterColumn
  ''' <summary>
  ''' None is -1 so it stays distinct from the first real column at 0.
  ''' </summary>
  None = -1

  fk_tblDimensioningID = 0
End Enum
