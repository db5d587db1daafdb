Imports CALDATO.Termostrisce.UI.Managers
Imports CALDATO.Termostrisce.UI.Services

''' <summary>
''' The catalogue update from CSV files, as the update dialog hands the rows on: element 0 the
''' header, then one array per line, split at the semicolons.
''' </summary>
Public Class CatalogueImportTests
    Implements IDisposable

    Private ReadOnly catalogo As New ProjectDb("DbSbCatalogo")
    Private ReadOnly db As SqlDatabaseProvider = SqlDatabaseProvider.GetInstance(catalogo.File, "")

    Private Shared Function Csv(ParamArray lines() As String) As Object()
        Return lines.Select(Function(l) CObj(l.Split(";"c))).ToArray()
    End Function

    <Fact>
    Public Sub ProductsAddedAndUpdatedByModelVersionAndTubes()
        Dim n = New ArchivioProdottiManager().updateModelli(db, Csv(
            "id;model;version;tube_number;Category;GruppoDatiTecnici;price_it;colonna_ignota",
            "3;DS 900;1;6;PR;1;70;x",
            "1;DS 600;1;4;PR;1;55;x"))

        Assert.Equal(2, n)
        Assert.Equal("70", db.ExecuteScalar("SELECT price_it FROM Prodotti WHERE Model = 'DS 900'"))
        Assert.Equal("55", db.ExecuteScalar("SELECT price_it FROM Prodotti WHERE Model = 'DS 600'"))
        Assert.Equal("1", db.ExecuteScalar("SELECT COUNT(*) FROM Prodotti WHERE Model = 'DS 600'"))

        ' A row that cannot be stored (its key is taken) rolls the whole file back: none imported.
        n = New ArchivioProdottiManager().updateModelli(db, Csv(
            "IDProd;model;version;tube_number",
            "500;DS 1200;1;8",
            "1;DS 1500;1;8"))
        Assert.Equal(0, n)
        Assert.Equal("0", db.ExecuteScalar("SELECT COUNT(*) FROM Prodotti WHERE Model = 'DS 1200'"))
    End Sub

    <Fact>
    Public Sub LinksAddedOnlyBetweenKnownProductsAndAccessories()
        ' Unit heater 2 with bracket 1 is new; strip 1 with bracket 1 is there already; accessory 9
        ' is not in the catalogue.
        Dim before = CInt(db.ExecuteScalar("SELECT COUNT(*) FROM LinkAccProd"))
        Dim n = New ArchivioLinkAccProdManager().updateLinkAccProd(db, Csv(
            "item_id;accessory_id",
            "2;1",
            "1;1",
            "2;9"))

        Assert.Equal(1, n)
        Assert.Equal("1", db.ExecuteScalar("SELECT COUNT(*) FROM LinkAccProd WHERE item_id = 2 AND accessory_id = 1"))
        Assert.Equal(before + 1, CInt(db.ExecuteScalar("SELECT COUNT(*) FROM LinkAccProd")))

        ' A link that cannot be stored (its key is taken) rolls the whole file back: none imported.
        n = New ArchivioLinkAccProdManager().updateLinkAccProd(db, Csv(
            "IDLink;item_id;accessory_id",
            "500;2;2",
            "1;2;3"))
        Assert.Equal(0, n)
        Assert.Equal(before + 1, CInt(db.ExecuteScalar("SELECT COUNT(*) FROM LinkAccProd")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        catalogo.Dispose()
    End Sub
End Class
