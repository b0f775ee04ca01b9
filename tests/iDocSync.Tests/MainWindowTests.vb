''' <summary>
''' Checks the window as it opens: ten sections, all checked; a version label taken from the
''' application's product version; and a main button caption that follows the selected tab.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub ListsTheSectionsCheckedShowsTheVersionAndNamesTheActionAfterTheTab()
        Using data As New TestData
            Dim window As frmMain = data.Window

            Assert.Equal({"Documents", "Parties", "Legals", "Related", "Assessor Numbers", "Collateral", "Custom Fields", "Classes", "Fees", "Images"},
                         window.SelectedSections.Items.Cast(Of String)())
            Assert.Equal(10, window.SelectedSections.CheckedItems.Count)
            Assert.Equal("v" & Application.ProductVersion, window.lblVersion.Text)

            ' Selecting a tab alone renames the button, with no click needed: Export, Import or
            ' Sync.
            For Each choice In {Tuple.Create(window.tabExport, "Export"), Tuple.Create(window.tabImport, "Import"), Tuple.Create(window.tabDirectSync, "Sync")}
                window.tabMain.SelectedTab = choice.Item1
                Assert.Equal(choice.Item2, window.btnSync.Text)
            Next
        End Using
    End Sub

End Class
