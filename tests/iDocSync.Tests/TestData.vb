<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Two databases made anew from src/Schema.sql (the source with a few documents and a historical index),
''' a folder of its own, and the main window as the program makes it, shown. Message boxes that open are
''' answered with Answer, and their captions kept in Messages.
''' </summary>
Public Class TestData
    Implements IDisposable

    Public Const Server As String = "localhost"
    Public Const Source As String = "idocsync_test_source"
    Public Const Destination As String = "idocsync_test_idoc"

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "idocsync-test-" & Guid.NewGuid().ToString("N"))
    ''' <summary>Where the source's image rows point: a.tif is there, b.tif is not.</summary>
    Public ReadOnly SourceImages As String = Path.Combine(Folder, "source")
    ''' <summary>The iDoc image folder for imports: a copy of a.tif.</summary>
    Public ReadOnly IDocImages As String = Path.Combine(Folder, "idoc")
    Public ReadOnly Window As frmMain
    Public Answer As DialogResult = DialogResult.Yes
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Where the program logs the errors of a run: SyncLog.txt beside it.</summary>
    Public Shared ReadOnly LogFile As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "SyncLog.txt")
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Public Sub New()

        NpgsqlConnection.ClearAllPools()
        For Each database As String In {Source, Destination}
            Using connection As NpgsqlConnection = OpenConnection(Server, "postgres")
                Execute(connection, "DROP DATABASE IF EXISTS " & database)
                Execute(connection, "CREATE DATABASE " & database)
            End Using
            Sql(database, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")))
        Next

        Directory.CreateDirectory(SourceImages)
        Directory.CreateDirectory(IDocImages)
        Using picture As New Bitmap(300, 200)
            picture.Save(Path.Combine(SourceImages, "a.tif"), Imaging.ImageFormat.Tiff)
        End Using
        File.Copy(Path.Combine(SourceImages, "a.tif"), Path.Combine(IDocImages, "a.tif"))

        ' 1 flagged and validated, 2 flagged, 3 neither, 4 flagged and validated and modified after 1 to 3 were created.
        Sql(Source, "INSERT INTO Documents (DocumentID, DocumentNumber, FlaggedForiDoc, Validated, CreatedDate, ModifiedDate) VALUES " &
            "(1, 'D1', true, true, '2026-01-01', NULL), (2, 'D2', true, false, '2026-01-01', NULL), " &
            "(3, 'D3', false, false, '2026-01-01', NULL), (4, 'D4', true, true, '2026-01-01', '2026-03-01');" &
            "INSERT INTO Parties VALUES (1, 'Grantor', 'Smith'), (2, 'Grantor', 'Brown'), (3, 'Grantor', 'Green'), (4, 'Grantor', 'White');" &
            "INSERT INTO Fees VALUES (1, 'Recording', 12.50);" &
            "INSERT INTO HistoricIndex VALUES (1, 'H1', '10', '20', '1950-01-01', 'Deed'), (2, 'H2', '11', '5', '1951-02-02', 'Lien');" &
            "INSERT INTO HistoricImages VALUES (1, 1, 'h1.tif'), (1, 2, 'h2.tif'), (2, 1, 'h3.tif')")
        Sql(Source, "INSERT INTO Images VALUES (1, 1, @p0), (2, 1, @p1)", Path.Combine(SourceImages, "a.tif"), Path.Combine(SourceImages, "b.tif"))

        ' The module's state lives as long as the program: start each test from the program's own.
        mSrcServer = Server : mSrcDB = Source : mDestServer = Server : mDestDB = Destination
        mFilePath = Folder : mImagePath = IDocImages : mThumbPath = Folder
        mCreateThumbnail = False : mExportAll = False : CreateImageRecordsIfImageDoesNotExist = False
        mFilter = FilterMode.FlaggedValidated : mSyncTag = "idoc"

        Window = Global.iDocSync.My.MyProject.Forms.frmMain
        Window.Show()
        answerer.Start()

    End Sub

    ''' <summary>
    ''' Fills a connection box with this machine and the database.
    ''' </summary>
    Public Shared Sub Connect(ByVal box As ZENRATOR.Controls.SQLConnectInfo, ByVal database As String)
        box.ServerName = Server
        box.DatabaseName = database
    End Sub

    ''' <summary>
    ''' Chooses the tab, as a user does, then clicks the button.
    ''' </summary>
    Public Sub Click(ByVal tab As TabPage, ByVal button As Button)
        Window.tabMain.SelectedTab = tab
        button.PerformClick()
    End Sub

    Public Shared Sub Sql(ByVal database As String, ByVal text As String, ByVal ParamArray values As Object())
        Using connection As NpgsqlConnection = OpenConnection(Server, database)
            Execute(connection, text, values)
        End Using
    End Sub

    ''' <summary>
    ''' The rows of a query, each as its values joined with |.
    ''' </summary>
    Public Shared Function Query(ByVal database As String, ByVal text As String) As String()
        Dim table As DataTable
        Using connection As NpgsqlConnection = OpenConnection(Server, database)
            table = LoadTable(connection, Nothing, text)
        End Using
        Return table.Rows.Cast(Of DataRow)().Select(Function(row) String.Join("|", row.ItemArray)).ToArray()
    End Function

    Private Sub AnswerMessages(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box IsNot Window AndAlso box.Modal AndAlso box.DialogResult = DialogResult.None Then
                Messages.Add(box.Text)
                box.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
        Window.Close()
        Window.Dispose()
        Directory.Delete(Folder, True)
    End Sub

End Class
