''' <summary>
''' Exercises the historical index in four ways: syncing its two tables from source to destination,
''' exporting them to historic.xml and historic_images.xml, importing those files, and the counts
''' behind the progress display. The source fixture has two index rows and three image rows, so a
''' run that gets through all of them ends on Syncing 5 of 5. Tests that need the files first export
''' through the window into TestData's folder.
''' </summary>
Public Class HistoricTests

    ''' <summary>
    ''' Ordering by the first two columns gives both databases' rows the same order, so whole tables
    ''' can be compared as arrays.
    ''' </summary>
    Private Shared Function Rows(ByVal database As String, ByVal table As String) As String()
        Return TestData.Query(database, "SELECT * FROM " & table & " ORDER BY 1, 2")
    End Function

    <Fact>
    Public Sub SyncHistoricalIndexReplacesIDocsOnlyOnYes()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlDocuPro, TestData.Source)
            TestData.Connect(window.sqliDoc, TestData.Destination)
            ' A lone destination row that the No answer must leave in place and the Yes answer
            ' must remove.
            TestData.Sql(TestData.Destination, "INSERT INTO HistoricIndex (HistoricIndexID) VALUES (9)")

            data.Answer = DialogResult.No
            data.Click(window.tabDirectSync, window.SyncHistoricIndexButton)
            ' Only the ID was set, so the other five columns come back empty in the joined row.
            Assert.Equal({"9|||||"}, Rows(TestData.Destination, "HistoricIndex"))

            ' Answering Yes makes the destination tables match the source exactly, with row 9
            ' gone.
            data.Answer = DialogResult.Yes
            data.Click(window.tabDirectSync, window.SyncHistoricIndexButton)
            For Each table As String In {"HistoricIndex", "HistoricImages"}
                Assert.Equal(Rows(TestData.Source, table), Rows(TestData.Destination, table))
            Next
            ' Two index rows plus three image rows make five items, and the progress bar ends
            ' full.
            Assert.Equal("Syncing 5 of 5", window.lblStatus.Text)
            Assert.Equal(100, window.progSync.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ExportHistoricalIndexWritesBothTablesToTheExportFolder()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlExportDocuPro, TestData.Source)
            window.txtExportPath.Text = data.Folder

            data.Click(window.tabExport, window.ExportHistoricIndexButton)

            Dim index As New DataTable, images As New DataTable
            index.ReadXml(Path.Combine(data.Folder, "historic.xml"))
            images.ReadXml(Path.Combine(data.Folder, "historic_images.xml"))
            ' The index file holds both index rows and the image file holds all three image rows,
            ' in source order.
            Assert.Equal({"H1", "H2"}, index.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("DocumentNumber"))))
            Assert.Equal({"h1.tif", "h2.tif", "h3.tif"}, images.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("FileName"))))
            Assert.Equal("Syncing 5 of 5", window.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ImportHistoricalIndexLoadsBothFilesPointingIntoTheImageFolder()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlExportDocuPro, TestData.Source)
            window.txtExportPath.Text = data.Folder
            data.Click(window.tabExport, window.ExportHistoricIndexButton)
            TestData.Connect(window.sqlImportiDoc, TestData.Destination)
            window.txtImportPath.Text = data.Folder
            window.txtImagePath.Text = data.IDocImages

            data.Click(window.tabImport, window.ImportHistoricIndexButton)

            Assert.Equal(2, Rows(TestData.Destination, "HistoricIndex").Length)
            ' Imported file names are joined onto the image folder; for example, h1.tif of index
            ' row 1 becomes its full path under data.IDocImages. The Replace builds the same paths
            ' for the expected rows.
            Assert.Equal({"1|1|h1.tif", "1|2|h2.tif", "2|1|h3.tif"}.Select(Function(row) row.Replace("|h", "|" & Path.Combine(data.IDocImages, "h"))),
                         Rows(TestData.Destination, "HistoricImages"))
            Assert.Equal("Syncing 5 of 5", window.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFailedHistoricalRunIsLoggedAndItsButtonWorksAgain()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlExportDocuPro, TestData.Source)
            window.txtExportPath.Text = data.Folder
            data.Click(window.tabExport, window.ExportHistoricIndexButton)
            ' The first export only leaves historic.xml behind for the import below. The log is
            ' cleared after it so it holds just the three failures.
            File.Delete(TestData.LogFile)

            ' Three failing runs follow: an export into a folder that does not exist, then a sync
            ' from a database that does not exist, then an import into one. Each logs one
            ' exception.
            window.txtExportPath.Text = Path.Combine(data.Folder, "missing")
            data.Click(window.tabExport, window.ExportHistoricIndexButton)
            TestData.Connect(window.sqlDocuPro, "idocsync_no_such_database")
            data.Click(window.tabDirectSync, window.SyncHistoricIndexButton)
            TestData.Connect(window.sqlImportiDoc, "idocsync_no_such_database")
            window.txtImportPath.Text = data.Folder
            data.Click(window.tabImport, window.ImportHistoricIndexButton)

            Dim log As String = File.ReadAllText(TestData.LogFile)
            Assert.Contains("historic.xml", log)
            Assert.Equal(3, Text.RegularExpressions.Regex.Matches(log, "Exception Occurred").Count)
            ' All three buttons must be enabled again after their failures.
            Assert.True(window.ExportHistoricIndexButton.Enabled AndAlso window.SyncHistoricIndexButton.Enabled AndAlso window.ImportHistoricIndexButton.Enabled)
            ' Messages counts every box shown since the window opened, including the first,
            ' successful export's.
            Assert.Equal(5, data.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CountsAddTheIndexAndImageRows()
        Using data As New TestData
            ' The source's two index rows plus three image rows.
            Assert.Equal(5, GetHistoricalCount())

            Dim index As New DataTable("HistoricIndex"), images As New DataTable("HistoricImages")
            index.Columns.Add("HistoricIndexID", GetType(Integer))
            images.Columns.Add("FileName")
            index.Rows.Add(1)
            images.Rows.Add("x.tif")
            images.Rows.Add("y.tif")
            ' Both tables are written with their schema, since the counting method reads them
            ' back. One index row plus two image rows gives 3.
            index.WriteXml(Path.Combine(data.Folder, "i.xml"), XmlWriteMode.WriteSchema)
            images.WriteXml(Path.Combine(data.Folder, "m.xml"), XmlWriteMode.WriteSchema)
            Assert.Equal(3, GetHistoricalFileCount("i.xml", "m.xml"))
        End Using
    End Sub

End Class
