' Extends the base machine record with the specifications assigned to its manufacturer-type ID,
' read from the catalog SQL database into a DataTable and mirrored into a SortedList of
' clsMachineSpec objects keyed by the assignment ID. The specification query reads
' _iHerstellerTypID, so both Load overloads run it only after the base load has succeeded. Removal
' and clean-up reload the specifications first; when none remain, delete cascades through the
' specs, the tblHerstellerTyp row, the type and the vendor clean-up, and then clears the in-memory
' state.
Option Strict On
Option Explicit On

Imports OBREREN.Cad.Profile.Logic
Imports System.Data.SqlClient
Imports OptimizationLib

Public Class clsMachine
    Inherits clsMachineBase

    ''' <summary>
    ''' Keyed by tblSpezifikationTypHerstellerID and rebuilt from _dtSpecs by LoadCollection, so it
    ''' matches the table only right after a load.
    ''' </summary>
    Private _colSpecs As New SortedList(Of Integer, clsMachineSpec)
    ''' <summary>
    ''' Filled with the columns Spezifikation, tblSpezifikationTypHerstellerID and
    ''' tblSpezifikationID.
    ''' </summary>
    Private _dtSpecs As New DataTable("SpecList")
    Private _Vendor As New clsVendor
    Private _Typ As New clsTyp

#Region "Properties"


    Public Property ColSpecs As SortedList(Of Integer, clsMachineSpec)
        Get
            Return _colSpecs
        End Get
        Set(value As SortedList(Of Integer, clsMachineSpec))
            _colSpecs = value
        End Set
    End Property

    Public Property DtSpecs As DataTable
        Get
            Return _dtSpecs
        End Get
        Set(value As DataTable)
            _dtSpecs = value
        End Set
    End Property
#End Region ' Properties

#Region "Functions"

    ' Lade die Spezifikation der Maschine aus der Datenbank
    Public Overrides Function Load() As Boolean
        Dim bLoaded As Boolean = False

        ' -1 marks an unset manufacturer-type ID, so the method returns False without touching the
        ' database.
        If _iHerstellerTypID = -1 Then Return bLoaded

        ' If the base load fails, the spec table and collection keep whatever an earlier load put
        ' there.
        If MyBase.Load() Then
            bLoaded = LoadSpecsFromDatabase()
        End If

        Return bLoaded

    End Function

    ''' <summary>
    ''' Has no -1 guard of its own; whether the ID is usable is left to the base load.
    ''' </summary>
    Public Overrides Function Load(ByVal HerstellerTypIDLoad As Integer) As Boolean
        Dim bLoaded As Boolean = False
        If MyBase.Load(HerstellerTypIDLoad) Then
            bLoaded = LoadSpecsFromDatabase()
        End If

        Return bLoaded
    End Function

    ''' <summary>
    ''' Returns True once the adapter has filled; leaving through the connection-state check returns
    ''' the default False.
    ''' </summary>
    Private Function LoadSpecsFromDatabase() As Boolean

        Dim bLoaded As Boolean

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachine'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd = New SqlCommand("SELECT S.Spezifikation, STH.tblSpezifikationTypHerstellerID,S.tblSpezifikationID FROM tblSpezifikationTypHersteller AS STH INNER JOIN tblSpezifikation AS S ON STH.Spezifikation = S.tblSpezifikationID where STH.HerstellerTyp=@HTID", con)
                With cmd
                    .Parameters.Add("HTID", SqlDbType.Int)
                    .Parameters("HTID").Value = _iHerstellerTypID
                End With

                Using adapter = New SqlDataAdapter(cmd)
                    ' Fill appends to existing rows, so the table is emptied first to avoid
                    ' carrying over rows from an earlier load.
                    _dtSpecs.Clear()
                    adapter.Fill(_dtSpecs)
                    bLoaded = True
                    ' Must run after Fill because it rebuilds the collection from the freshly
                    ' filled rows.
                    LoadCollection()
                    _Vendor.Load(_iHerstellerID)

                    _Typ.Load(_iTypID)

                End Using
            End Using
            con.Close()
        End Using

        Return bLoaded
    End Function

    ' Entfernt die Zuweisung einer Spezifikation an der maschine und löscht die eventuell zugeordnete STS Zuweisung
    Public Function RemoveSpec(ByVal tblSpezifikationTypHerstellerID As Integer) As Boolean
        Dim bRemoved As Boolean

        If _iHerstellerTypID = -1 Then Exit Function

        LoadSpecsFromDatabase()

        If _dtSpecs.Rows.Count = 0 Then Exit Function

        _colSpecs(tblSpezifikationTypHerstellerID).delete()

        ' If the removed spec was the last one, for example one row before and zero after,
        ' CheckCleanUp deletes the whole machine.
        CheckCleanUp()

    End Function

    ''' <summary>
    ''' Order matters: the specs are deleted before the tblHerstellerTyp row, and the type and
    ''' vendor are handled after it, so nothing is left pointing at a missing machine row.
    ''' </summary>
    Public Function delete() As Boolean
        Dim bDeleted As Boolean

        For Each itm As clsMachineSpec In _colSpecs.Values
            itm.delete()
        Next

        Using con As New SqlConnection(AppSettings.NativSettingsObject.GetSettingsBasedKatalogSQLConnection & ";Application Name='MMShared - clsMachineBase'")
            con.Open()
            If con.State <> ConnectionState.Open Then
                MessageBox.Show("Keine Verbindung zur SQL Datenbank möglich.", "Hinweis...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Function
            End If

            Using cmd As New SqlCommand("delete from tblHerstellerTyp where tblHerstellerTypID=@HerstellerTyp", con)
                With cmd
                    .Parameters.Add("HerstellerTyp", SqlDbType.Int)
                    .Parameters("HerstellerTyp").Value = _iHerstellerTypID
                End With

                cmd.ExecuteNonQuery()

            End Using

            con.Close()
        End Using

        _Typ.Delete()

        _Vendor.CheckCleanUp()

        ClearMe()

    End Function

    ''' <summary>
    ''' Returns True only when the reload finds zero assigned specs and the machine was deleted;
    ''' returns False for an unset ID or when specs remain.
    ''' </summary>
    Public Function CheckCleanUp() As Boolean
        Dim bCleanUp As Boolean = False

        If _iHerstellerTypID = -1 Then Exit Function


        LoadSpecsFromDatabase()

        If _dtSpecs.Rows.Count = 0 Then
            delete()
            bCleanUp = True
        End If

        Return bCleanUp
    End Function

    ''' <summary>
    ''' Deletes each category whose tool list is empty, lets each spec run its own clean-up, then
    ''' checks whether the machine itself is now empty.
    ''' </summary>
    Public Function CategoryCleanup() As Boolean
        For Each itm As clsMachineSpec In _colSpecs.Values
            For Each itmskill As clsToolCat In itm.Categories.Values
                If itmskill.ToolsList.Rows.Count = 0 Then
                    itmskill.delete()
                End If
            Next
            itm.CheckCleanUp()
        Next
        CheckCleanUp()
    End Function

    Private Sub LoadCollection()
        _colSpecs.Clear()
        For Each r As DataRow In _dtSpecs.Rows
            ' Every spec is constructed with "de"; a duplicate assignment ID in the result would
            ' make SortedList.Add throw ArgumentException.
            _colSpecs.Add(CInt(r("tblSpezifikationTypHerstellerID").ToString), New clsMachineSpec(CInt(r("tblSpezifikationTypHerstellerID")), "de"))
        Next
    End Sub

#End Region ' Functions

    Public Overrides Sub Clear()
        MyBase.Clear()
        ClearMe()
    End Sub

    ''' <summary>
    ''' Kept separate from Clear so delete can reset this class's state without resetting the base
    ''' class.
    ''' </summary>
    Private Sub ClearMe()
        _dtSpecs.Clear()
        _colSpecs.Clear()
        _Typ.Clear()
        _Vendor.Clear()
    End Sub


End Class
