Imports OBREREN.MediaManagement.MMShared

' A vendor, a type and a specification added, joined to a machine, and read back through the
' vendor's type list and the machine list, on the MMKatalog database of the SQL Server stand-in.
<Collection("MMShared settings")>
Public Class MMSharedVendorTests

    ''' <summary>
    ''' xUnit creates a new instance for every fact, so Connect runs before each test.
    ''' </summary>
    Public Sub New()
        MMSharedStandIns.Connect()
    End Sub

    <Fact>
    Public Sub VendorTypeSpecification_AddedAndReadBack()
        ' A random 12-character key makes the three names unique to this run. Each Single below
        ' then finds only this test's rows in a database that keeps rows from other tests and
        ' runs.
        Dim key = Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim vendorName = "Hersteller " & key, typName = "Typ " & key, specName = "Spezifikation " & key

        Assert.True(New clsVendorBase().AddNew(vendorName))
        Assert.True(New clsTypBase().AddNew(typName))
        Assert.True(New clsSpecificationBase().AddNew(specName))

        Dim vendors As New clsVendorList
        Assert.True(vendors.Load())
        ' Single throws when no row or more than one row matches. This also checks that AddNew
        ' stored exactly one vendor under that name.
        Dim vendorId = vendors.VendorList.Single(Function(r) r.Hersteller = vendorName).tblHerstellerID
        Dim types As New clsTypList
        Assert.True(types.Load())
        Dim typId = types.TypList.Single(Function(r) r.Typ = typName).tblTypID
        Dim specs As New clsSpecificationList
        Assert.True(specs.Load())
        Dim specId = specs.SpezifikationList.Single(Function(r) r.Spezifikation = specName).tblSpezifikationID

        ' Add joins the vendor, type and specification IDs into one machine row and returns that
        ' row's ID, which must be positive.
        Dim machineId = clsMachineSpec.Add(vendorId, typId, specId)
        Assert.True(machineId > 0)

        Dim vendor As New clsVendor
        Assert.True(vendor.Load(vendorId))
        Assert.Equal(vendorName, vendor.Name)
        ' The vendor is new, so the only type in its list is the one joined by Add.
        Assert.Equal({typName}, vendor.VendorTypList.Select(Function(r) r.TypName).ToArray())

        Dim machines As New clsMachineList
        Assert.True(machines.Load())
        ' Machine rows are matched on the ID that Add returned, not on the names, and CInt
        ' converts the column value before comparing.
        Dim machine = machines.MachineList.Rows.Cast(Of DataRow)().Single(Function(r) CInt(r("tblSpezifikationTypHerstellerID")) = machineId)
        Assert.Equal({vendorName, typName, specName}, {CStr(machine("Hersteller")), CStr(machine("Typ")), CStr(machine("Spezifikation"))})
    End Sub

End Class
