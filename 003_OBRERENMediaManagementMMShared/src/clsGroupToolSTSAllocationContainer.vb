' Keeps a group's STS allocation records in two parallel forms: a concurrent bag of record objects
' and a typed data table with one flattened row per record. Add keeps the two in step by appending
' the record and building a row from the record's group, category and tool fields. Both Load
' overloads only pass on the base class result and fill neither collection. Clear resets the base
' state and then empties both.
Imports System.Data
Imports System.Data.SqlClient

Public Class clsGroupToolSTSAllocationContainer
    Inherits clsGroupBase

    Private _lToolAllocationRecords As New Collections.Concurrent.ConcurrentBag(Of clsGroupSTSAllocationDataRecord)
    Private _dtToolAllocation As New dsZuordnungenMaschinen.GroupSTSAllocationList2DataTable
    Public ReadOnly Property ToolAllocationRecords() As Collections.Concurrent.ConcurrentBag(Of clsGroupSTSAllocationDataRecord)
        Get
            Return _lToolAllocationRecords
        End Get
    End Property
    Public ReadOnly Property ToolAllocation() As dsZuordnungenMaschinen.GroupSTSAllocationList2DataTable
        Get
            Return _dtToolAllocation
        End Get
    End Property
    Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Each call appends one bag entry and one table row, with no duplicate check, so adding the
    ''' same record twice gives two rows. Group, Category and Tool are read directly, so none of
    ''' them may be Nothing.
    ''' </summary>
    Public Sub Add(ByVal AllocationRecord As clsGroupSTSAllocationDataRecord)
        _lToolAllocationRecords.Add(AllocationRecord)
        Dim dr As DataRow
        With AllocationRecord
            dr = _dtToolAllocation.NewRow
            dr("tblGroupSTSAllocationID") = .tblGroupSTSAllocationID
            dr("fk_tblGroupID") = .Group.GroupID
            dr("Typ") = .Category.CategoryTypText
            dr("Kategorie") = .Category.Name
            dr("fk_tblKategorieID") = .Category.CategoryID
            dr("Document") = .Tool.Document
            dr("Comment") = .Tool.Comment
            dr("Document2") = .Tool.Doc2
            dr("Description3") = .Tool.Desc3
            dr("x") = .Tool.X
            dr("ToolDirection") = .Tool.ToolDirection
            dr("fk_tblDocumentID") = .Tool.ToolID
            dr("KTXT") = .Tool.KTXT
            dr("Created") = .Tool.Created
            _dtToolAllocation.Rows.Add(dr)
        End With
    End Sub
    Public Overrides Function Load() As Boolean
        Dim rv As Boolean = False
        If MyBase.Load() Then
            rv = True
        End If
        Return rv
    End Function
    Public Overrides Function Load(ByVal GroupIDLoad As Integer) As Boolean
        Dim rv As Boolean = False
        If MyBase.Load(GroupIDLoad) Then
            rv = True
        End If
        Return rv
    End Function

    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub
    Private Sub ClearMe()
        ' A new bag is created instead of emptying the old one, so a reference taken earlier
        ' through ToolAllocationRecords keeps the old records. The table is emptied in place, so
        ' earlier references to it see it empty.
        _lToolAllocationRecords = New Collections.Concurrent.ConcurrentBag(Of clsGroupSTSAllocationDataRecord)
        _dtToolAllocation.Rows.Clear()
    End Sub
End Class
