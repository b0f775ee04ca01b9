''' <summary>
''' Covers the file route: exporting source documents to export.xml in a folder, then importing that
''' file into the destination database. Runs go either through the window's export and import tabs
''' or through DoExport and DoImport with the module settings set by hand. Import tests that need a
''' file first call DoExport, which writes into TestData's folder, the default file path. Failures
''' are checked through three things: the log file beside the program, the message captions TestData
''' keeps, and whether the sync button is enabled again.
''' </summary>
Public Class FileSyncTests

    <Fact>
    Public Sub ExportWritesTheChosenDocumentsOfAllSections()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlExportDocuPro, TestData.Source)
            window.radExportAll.Checked = True
            window.radExportFilterFlaggedValidated.Checked = True
            window.txtExportPath.Text = data.Folder

            data.Click(window.tabExport, window.btnSync)

            Dim export As New DataSet
            export.ReadXml(Path.Combine(data.Folder, "export.xml"))
            ' Each of the ten sections becomes a table. The flagged-and-validated filter leaves
            ' documents 1 and 4, with their parties Smith and White.
            Assert.Equal(10, export.Tables.Count)
            Assert.Equal({1, 4}, export.Tables("Documents").Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("DocumentID"))))
            Assert.Equal({"Smith", "White"}, export.Tables("Parties").Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("PartyName"))))
            ' Only document 1 has an image row, so there is one row although two documents are
            ' exported.
            Assert.Equal(1, export.Tables("Images").Rows.Count)
            Assert.Single(TestData.Query(TestData.Source, "SELECT * FROM SyncSets WHERE SyncTag = 'idoc'"))
            Assert.Equal({"iDoc Sync"}, data.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ImportBringsTheExportIntoIDocWithTheImagesThatExist()
        Using data As New TestData
            Dim window As frmMain = data.Window
            mFilter = FilterMode.Archive
            DoExport()
            TestData.Connect(window.sqlImportiDoc, TestData.Destination)
            window.txtImportPath.Text = data.Folder
            window.txtImagePath.Text = data.IDocImages
            window.chkFileCreateThumbs.Checked = True
            window.txtImportThumbPath.Text = data.Folder

            data.Click(window.tabImport, window.btnSync)

            ' All four exported documents arrive, but only document 1's image row is kept. a.tif
            ' is the only image present in the destination image folder, and the row's path is
            ' rewritten to point there.
            Assert.Equal({"1", "2", "3", "4"}, TestData.Query(TestData.Destination, "SELECT DocumentID FROM Documents ORDER BY DocumentID"))
            Assert.Equal(4, TestData.Query(TestData.Destination, "SELECT * FROM Parties").Length)
            Assert.Equal({"1|1|" & Path.Combine(data.IDocImages, "a.tif")}, TestData.Query(TestData.Destination, "SELECT * FROM Images"))
            ' The thumbnail is made from the imported a.tif into the thumbnail folder.
            Assert.True(File.Exists(Path.Combine(data.Folder, "a.jpg")))
            Assert.Equal({"iDoc Sync"}, data.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ImageRecordsWithoutTheirTifAreKeptWhenAsked()
        Using data As New TestData
            mFilter = FilterMode.Archive
            DoExport()
            ' With this set, document 2's row is kept although b.tif is missing, and it still
            ' points into the destination image folder.
            CreateImageRecordsIfImageDoesNotExist = True

            Assert.Equal(DialogResult.OK, DoImport())

            Assert.Equal({"1|1|" & Path.Combine(data.IDocImages, "a.tif"), "2|1|" & Path.Combine(data.IDocImages, "b.tif")},
                         TestData.Query(TestData.Destination, "SELECT * FROM Images ORDER BY DocumentID"))
        End Using
    End Sub

    <Fact>
    Public Sub ImportFromAFolderWithoutExportCancels()
        Using data As New TestData
            ' The fresh folder holds no export.xml, so the import cancels after one message and
            ' writes nothing.
            Assert.Equal(DialogResult.Cancel, DoImport())
            Assert.Equal({"iDoc Sync"}, data.Messages)
            Assert.Empty(TestData.Query(TestData.Destination, "SELECT * FROM Documents"))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedExportOrImportIsLoggedAndTheButtonWorksAgain()
        Using data As New TestData
            Dim window As frmMain = data.Window
            ' This export, using the default filter, leaves an export.xml in the folder for the
            ' import further down. That import therefore fails on the database rather than on a
            ' missing file.
            DoExport()
            File.Delete(TestData.LogFile)
            TestData.Connect(window.sqlExportDocuPro, TestData.Source)
            ' Exporting into a folder that does not exist makes the write of export.xml fail, and
            ' the log must name that file.
            window.txtExportPath.Text = Path.Combine(data.Folder, "missing")
            data.Click(window.tabExport, window.btnSync)
            TestData.Connect(window.sqlImportiDoc, "idocsync_no_such_database")
            window.txtImportPath.Text = data.Folder

            data.Click(window.tabImport, window.btnSync)

            Dim log As String = File.ReadAllText(TestData.LogFile)
            Assert.Contains("export.xml", log)
            Assert.Contains("idocsync_no_such_database", log)
            ' The button is enabled again after both failures, and each run showed exactly one
            ' message.
            Assert.True(window.btnSync.Enabled)
            Assert.Equal({"iDoc Sync", "iDoc Sync"}, data.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ImportChecksItsFieldsInTurnBeforeImporting()
        Using data As New TestData
            Dim window As frmMain = data.Window
            ' Cleared first, so the final Null shows that no click got as far as storing a
            ' destination database.
            mDestDB = Nothing
            data.Click(window.tabImport, window.btnSync)
            window.txtImportPath.Text = Path.Combine(data.Folder, "missing")
            data.Click(window.tabImport, window.btnSync)
            window.sqlImportiDoc.ServerName = TestData.Server
            data.Click(window.tabImport, window.btnSync)
            window.sqlImportiDoc.DatabaseName = TestData.Destination
            data.Click(window.tabImport, window.btnSync)

            ' Each click stops at the first check that fails: an empty path, then an empty server,
            ' then an empty database. Only once all three are filled is the path that does not
            ' exist rejected.
            Assert.Equal({"Invalid Import Path", "Invalid Destination Server", "Invalid Destination Database", "Invalid Import Path"}, data.Messages)
            Assert.Null(mDestDB)
        End Using
    End Sub

End Class
