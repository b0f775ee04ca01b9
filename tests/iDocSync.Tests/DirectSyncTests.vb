''' <summary>
''' Drives the direct source-to-destination sync in two ways: through the main window's Sync button,
''' and through DoSync with the module settings set by hand. Both run against TestData's fixture
''' databases. The fixture's documents 1 to 4 differ in flag, validation and modification state, so
''' each expected ID list shows which documents a filter or a since-last-sync run took. Tests that
''' go through the window fill its connection boxes first. Tests that call DoSync rely on the module
''' state that TestData resets.
''' </summary>
Public Class DirectSyncTests

    Private Shared Function DocumentIDs() As String()
        Return TestData.Query(TestData.Destination, "SELECT DocumentID FROM Documents ORDER BY DocumentID")
    End Function

    <Fact>
    Public Sub SyncCopiesTheFlaggedDocumentsSectionsAndThumbnailsIntoIDoc()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlDocuPro, TestData.Source)
            TestData.Connect(window.sqliDoc, TestData.Destination)
            window.chkCreateThumbs.Checked = True
            window.txtThumbPath.Text = data.Folder

            data.Click(window.tabDirectSync, window.btnSync)

            ' Documents 1, 2 and 4 are the flagged ones. Document 3 is unflagged, so it is left
            ' out together with its party, and only document 1 has a fee.
            Assert.Equal({"1", "2", "4"}, DocumentIDs())
            Assert.Equal({"1|Grantor|Smith", "2|Grantor|Brown", "4|Grantor|White"}, TestData.Query(TestData.Destination, "SELECT * FROM Parties ORDER BY DocumentID"))
            Assert.Equal({"1|Recording|12.50"}, TestData.Query(TestData.Destination, "SELECT * FROM Fees"))
            ' Both image rows are copied, including document 2's, even though its b.tif is not on
            ' disk.
            Assert.Equal(2, TestData.Query(TestData.Destination, "SELECT * FROM Images").Length)
            Using thumbnail As Image = Image.FromFile(Path.Combine(data.Folder, "a.jpg"))
                ' The 300 by 200 source image gives a 150 by 100 thumbnail named after its tif. No
                ' b.jpg appears because b.tif is missing.
                Assert.Equal(New Size(150, 100), thumbnail.Size)
            End Using
            Assert.False(File.Exists(Path.Combine(data.Folder, "b.jpg")))
            ' The run records exactly one SyncSets row under the tag TestData set, and ends with a
            ' single message box.
            Assert.Single(TestData.Query(TestData.Source, "SELECT * FROM SyncSets WHERE SyncTag = 'idoc'"))
            Assert.Equal({"iDoc Sync"}, data.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EachFilterTakesItsDocuments()
        Using data As New TestData
            ' mExportAll is set so that only the filter decides which documents are taken.
            ' Documents is emptied before each run so the IDs seen come from that run alone; for
            ' example, FlaggedValidated takes 1 and 4, the documents both flagged and validated.
            mExportAll = True
            For Each choice In {Tuple.Create(FilterMode.Flagged, "1 2 4"), Tuple.Create(FilterMode.FlaggedValidated, "1 4"), Tuple.Create(FilterMode.Archive, "1 2 3 4")}
                TestData.Sql(TestData.Destination, "DELETE FROM Documents")
                mFilter = choice.Item1
                DoSync(New SyncSections With {.Document = True})
                Assert.Equal(choice.Item2, String.Join(" ", DocumentIDs()))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SinceLastSyncTakesAllUntilASyncIsRecordedThenOnlyLaterChanges()
        Using data As New TestData
            mFilter = FilterMode.Archive
            Dim started As DateTime = Now.AddSeconds(-1)

            ' With no SyncSets row yet and mExportAll left False, the first run takes all four
            ' documents and then records the sync time.
            DoSync(New SyncSections With {.Document = True})
            Assert.Equal(4, DocumentIDs().Length)
            Dim recorded As DateTime = DateTime.Parse(TestData.Query(TestData.Source, "SELECT LastSyncDate FROM SyncSets WHERE SyncTag = 'idoc'").Single())
            Assert.InRange(recorded, started, Now)

            ' Moving the last sync date to between the documents' creation and document 4's
            ' modification leaves document 4 as the only change since. Emptying Documents makes
            ' that visible.
            TestData.Sql(TestData.Source, "UPDATE SyncSets SET LastSyncDate = '2026-02-01'")
            TestData.Sql(TestData.Destination, "DELETE FROM Documents")
            DoSync(New SyncSections With {.Document = True})
            Assert.Equal({"4"}, DocumentIDs())
        End Using
    End Sub

    <Fact>
    Public Sub UncheckedSectionsAreLeftAloneAndARerunReplacesRows()
        Using data As New TestData
            Dim window As frmMain = data.Window
            TestData.Connect(window.sqlDocuPro, TestData.Source)
            TestData.Connect(window.sqliDoc, TestData.Destination)
            window.radSyncAll.Checked = True
            ' Item 1 of the section list is Parties, so the destination row inserted for document
            ' 1 must survive both runs untouched.
            window.SelectedSections.SetItemChecked(1, False)
            TestData.Sql(TestData.Destination, "INSERT INTO Parties VALUES (1, 'Grantor', 'Kept')")

            data.Click(window.tabDirectSync, window.btnSync)
            TestData.Sql(TestData.Source, "UPDATE Fees SET Amount = 15")
            ' The second run follows a fee change and must replace rows rather than add them: one
            ' fee row, now at 15.00, and each document listed once.
            data.Click(window.tabDirectSync, window.btnSync)

            Assert.Equal({"1|Grantor|Kept"}, TestData.Query(TestData.Destination, "SELECT * FROM Parties"))
            Assert.Equal({"1", "2", "4"}, DocumentIDs())
            Assert.Equal({"1|Recording|15.00"}, TestData.Query(TestData.Destination, "SELECT * FROM Fees"))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSyncIsLoggedBesideTheProgram()
        Using data As New TestData
            Dim window As frmMain = data.Window
            ' The log is deleted first so anything in it can only come from this run.
            File.Delete(TestData.LogFile)
            TestData.Connect(window.sqlDocuPro, TestData.Source)
            ' A destination database that does not exist makes the run fail. The log beside the
            ' program must name both the exception and the database, and no documents may be
            ' written.
            TestData.Connect(window.sqliDoc, "idocsync_no_such_database")

            data.Click(window.tabDirectSync, window.btnSync)

            Assert.Contains("Exception Occurred", File.ReadAllText(TestData.LogFile))
            Assert.Contains("idocsync_no_such_database", File.ReadAllText(TestData.LogFile))
            Assert.Empty(DocumentIDs())
        End Using
    End Sub

End Class
