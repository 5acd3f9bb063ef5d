''' <summary>
''' The typed datasets: rows added, found by key, written and read as XML, copied.
''' </summary>
Public Class DataSetTests

    ''' <summary>
    ''' Writes the dataset to XML text and reads it into a new instance of the same typed dataset,
    ''' whose built-in schema types the columns on reading. A test passes only if rows and keys
    ''' survive that trip.
    ''' </summary>
    Private Shared Function ThroughXml(Of T As {Data.DataSet, New})(ByVal data As T) As T
        Dim text As New StringWriter
        data.WriteXml(text)
        Dim back As New T
        back.ReadXml(New StringReader(text.ToString))
        Return back
    End Function

    <Fact>
    Public Sub DSConditions_RowsFoundWrittenReadAndCopied()
        Dim data As New DSConditions
        ' The collection row returned here is passed as the parent of each condition row, which
        ' fills that row's CollectionId with "c1".
        Dim collection = data.ConditionCollections.AddConditionCollectionsRow("c1", "Checks")
        data.Conditions.AddConditionsRow("k1", collection, "file")
        data.Conditions.AddConditionsRow("k2", collection, "process")
        Assert.Equal("file", data.Conditions.FindById("k1").ConditionTypeImage)
        Assert.Equal(2, collection.GetConditionsRows.Length)
        Assert.Null(data.Conditions.FindById("none"))
        ' Id is a unique key, so a second row with "c1" throws ConstraintException. FindById on an
        ' absent key gives Nothing instead.
        Assert.Throws(Of Data.ConstraintException)(Sub() data.ConditionCollections.AddConditionCollectionsRow("c1", "Again"))

        Dim back = ThroughXml(data)
        Assert.Equal("Checks", back.ConditionCollections.FindById("c1").Name)
        Assert.Equal("c1", back.Conditions.FindById("k2").CollectionId)
        ' Copy returns a DataSet, hence the conversion. The copy keeps the relation, so a
        ' condition row still reaches its collection's Name.
        Dim copy As DSConditions = data.Copy
        Assert.Equal(2, copy.Conditions.Count)
        Assert.Equal("Checks", copy.Conditions.FindById("k1").ConditionCollectionsRow.Name)
    End Sub

    <Fact>
    Public Sub DSCopyFiles_RowsFoundWrittenReadAndCopied()
        Dim data As New DSCopyFiles
        ' The arguments are the id, Order, SourceDirectory, FileMask and DestinationDirectory, as
        ' the checks below read them.
        data.CopyFiles.AddCopyFilesRow("f1", 2, "/in", "*.txt", "/out")
        Assert.Equal("/out", data.CopyFiles.FindByCopyFileId("f1").DestinationDirectory)
        Assert.Throws(Of Data.ConstraintException)(Sub() data.CopyFiles.AddCopyFilesRow("f1", 3, "/a", "*", "/b"))

        Dim back = ThroughXml(data).CopyFiles.FindByCopyFileId("f1")
        Assert.Equal({"2", "/in", "*.txt"}, {CStr(back.Order), back.SourceDirectory, back.FileMask})
        Assert.Equal(1, CType(data.Copy, DSCopyFiles).CopyFiles.Count)
    End Sub

    <Fact>
    Public Sub DSNetworkCredentials_RowsFoundWrittenReadAndCopied()
        Dim data As New DSNetworkCredentials
        data.NetworkCredentials.AddNetworkCredentialsRow("n1", "office")
        Assert.Equal("office", data.NetworkCredentials.FindById("n1").Description)
        Assert.Equal("office", ThroughXml(data).NetworkCredentials.FindById("n1").Description)
        Assert.Equal("office", CType(data.Copy, DSNetworkCredentials).NetworkCredentials.FindById("n1").Description)
    End Sub
End Class
