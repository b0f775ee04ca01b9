''' <summary>
''' Members take 0, 1 and 2 in declaration order, so reordering changes each name's number.
''' </summary>
Enum FilterMode
    FlaggedValidated
    Flagged
    ''' <summary>
    ''' GetDocumentIDs has no case for this member, so it falls to Case Else and the query keeps
    ''' every document with WHERE TRUE.
    ''' </summary>
    Archive
End Enum

Enum SyncMode
    Direct
    Export
    Import
End Enum

''' <summary>
''' A value type: every field starts False, and a copy changes independently of the original.
''' </summary>
Structure SyncSections
    ''' <summary>
    ''' The fields' order matches the chosen array in DoSync and the SectionTables names, so a new
    ''' section needs an entry in all three places at the same position.
    ''' </summary>
    Public Document As Boolean
    Public Parties As Boolean
    Public Legals As Boolean
    Public Related As Boolean
    Public AssessorNumbers As Boolean
    Public Collateral As Boolean
    Public CustomFields As Boolean
    Public Classes As Boolean
    Public Fees As Boolean
    Public Images As Boolean
End Structure

''' <summary>
''' The sync itself: frmMain sets the state below before each run and calls these members unqualified.
''' </summary>
Module SyncBase

    Public mSrcServer As String
    Public mSrcDB As String
    Public mDestServer As String
    Public mDestDB As String
    Public mFilePath As String
    Public mImagePath As String
    Public mThumbPath As String
    Public mCreateThumbnail As Boolean
    Public mExportAll As Boolean
    ''' <summary>
    ''' When False, DoImport drops each imported Images row whose file is missing from mImagePath.
    ''' </summary>
    Public CreateImageRecordsIfImageDoesNotExist As Boolean
    Public mFilter As FilterMode
    ''' <summary>
    ''' Keys the SyncSets row that holds LastSyncDate, so each tag keeps its own record of the last
    ''' run.
    ''' </summary>
    Public mSyncTag As String = "idoc"

    ''' <summary>
    ''' The tables of the ten sections, in the order of SyncSections and of frmMain's Sections list.
    ''' </summary>
    Private ReadOnly SectionTables As String() = {"Documents", "Parties", "Legals", "Related", "AssessorNumbers", "Collateral", "CustomFields", "Classes", "Fees", "Images"}
    ''' <summary>
    ''' DoExport writes this file and DoImport reads it, both inside mFilePath.
    ''' </summary>
    Private Const ExportFile As String = "export.xml"

#Region " Documents "

    Public Sub DoSync(ByVal sections As SyncSections)

        ' Taken before any reading, so a document changed while the run is in progress has a later
        ' timestamp and is picked up again next time.
        Dim startTime As DateTime = Now
        ' The Where keeps SectionTables(i) when chosen(i) is True; with only Parties and Images
        ' set, just those two tables are loaded and replaced, and the destination's other tables
        ' are left as they are.
        Dim chosen As Boolean() = {sections.Document, sections.Parties, sections.Legals, sections.Related, sections.AssessorNumbers, sections.Collateral, sections.CustomFields, sections.Classes, sections.Fees, sections.Images}

        Using source As NpgsqlConnection = OpenConnection(mSrcServer, mSrcDB), destination As NpgsqlConnection = OpenConnection(mDestServer, mDestDB)
            Dim ids As Integer() = GetDocumentIDs(source)
            WriteDocuments(destination, LoadSections(source, ids, SectionTables.Where(Function(table, index) chosen(index))), ids)
            ' Reached only if nothing above threw, so a failed run keeps the previous date and the
            ' next run takes the same documents again.
            RecordSyncDate(source, startTime)
        End Using

    End Sub

    Public Sub DoExport()

        Dim startTime As DateTime = Now

        Using source As NpgsqlConnection = OpenConnection(mSrcServer, mSrcDB)
            ' Always writes all ten tables. WriteSchema embeds the column types so that DoImport's
            ' ReadXml rebuilds the same tables and names.
            LoadSections(source, GetDocumentIDs(source), SectionTables).WriteXml(IO.Path.Combine(mFilePath, ExportFile), XmlWriteMode.WriteSchema)
            RecordSyncDate(source, startTime)
        End Using

    End Sub

    Public Function DoImport() As DialogResult

        Dim file As String = IO.Path.Combine(mFilePath, ExportFile)
        If Not IO.File.Exists(file) Then
            MessageBox.Show(String.Format("The folder {0} holds no {1}.", mFilePath, ExportFile), "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return DialogResult.Cancel
        End If

        Dim data As New DataSet
        data.ReadXml(file)

        ' Image rows point into the image folder; a row whose .TIF is not there is left out unless asked for.
        For Each row As DataRow In data.Tables("Images").Select()
            ' Repointing comes first, so the existence check looks in mImagePath, and the row
            ' inserted later carries that local path.
            PointIntoImageFolder(row)
            If Not IO.File.Exists(CStr(row("FileName"))) AndAlso Not CreateImageRecordsIfImageDoesNotExist Then
                row.Delete()
            End If
        Next
        ' Removes the rows marked by Delete; left in place, WriteDocuments would fail reading
        ' DocumentID from a deleted row.
        data.AcceptChanges()

        Using destination As NpgsqlConnection = OpenConnection(mDestServer, mDestDB)
            ' The ids come from the Documents table, so rows in other tables whose document isn't
            ' there are skipped, and a document whose image rows were dropped is still written.
            WriteDocuments(destination, data, data.Tables("Documents").Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("DocumentID"))))
        End Using

        Return DialogResult.OK

    End Function

    ''' <summary>
    ''' The documents that mFilter takes and, unless mExportAll, only those created or modified since
    ''' the sync set's last run (all of them when the set has not run yet).
    ''' </summary>
    Private Function GetDocumentIDs(ByVal source As NpgsqlConnection) As Integer()

        ' With Flagged, mExportAll False and a stored date, the text becomes "... WHERE
        ' FlaggedForiDoc AND (CreatedDate > @p0 OR ModifiedDate > @p0)".
        Dim sql As String = "SELECT DocumentID FROM Documents WHERE "
        Dim values As New List(Of Object)

        Select Case mFilter
            Case FilterMode.Flagged
                sql &= "FlaggedForiDoc"
            Case FilterMode.FlaggedValidated
                sql &= "FlaggedForiDoc AND Validated"
            Case Else
                sql &= "TRUE"
        End Select

        If Not mExportAll Then
            ' When SyncSets has no row for the tag, the result is Nothing and no date condition is
            ' added.
            Dim lastSync As Object = Scalar(source, "SELECT LastSyncDate FROM SyncSets WHERE SyncTag = @p0", mSyncTag)
            If lastSync IsNot Nothing Then
                sql &= " AND (CreatedDate > @p0 OR ModifiedDate > @p0)"
                values.Add(lastSync)
            End If
        End If

        Return LoadTable(source, "Documents", sql, values.ToArray()).Rows.Cast(Of DataRow)().Select(Function(row) CInt(row(0))).ToArray()

    End Function

    Private Function LoadSections(ByVal source As NpgsqlConnection, ByVal ids As Integer(), ByVal tableNames As IEnumerable(Of String)) As DataSet

        Dim data As New DataSet("iDocExport")
        For Each tableName As String In tableNames
            ' ANY(@p0) receives the whole Integer array as one parameter. With no ids, each table
            ' still comes back with its columns and no rows.
            data.Tables.Add(LoadTable(source, tableName, "SELECT * FROM " & tableName & " WHERE DocumentID = ANY(@p0)", ids))
        Next
        Return data

    End Function

    ''' <summary>
    ''' For the documents given, replaces their rows in each of the tables with those in data.
    ''' </summary>
    Private Sub WriteDocuments(ByVal destination As NpgsqlConnection, ByVal data As DataSet, ByVal ids As IEnumerable(Of Integer))

        ' The set removes duplicate ids and gives fast lookups in the row filter below.
        Dim documentIDs As New HashSet(Of Integer)(ids)
        For Each table As DataTable In data.Tables
            ' Runs before the inserts, so rows a document no longer has in the source also
            ' disappear from the destination. It runs even when data holds no rows for the
            ' document.
            Execute(destination, "DELETE FROM " & table.TableName & " WHERE DocumentID = ANY(@p0)", documentIDs.ToArray())
            For Each row As DataRow In table.Rows.Cast(Of DataRow)().Where(Function(r) documentIDs.Contains(CInt(r("DocumentID"))))
                InsertRow(destination, table.TableName, row)
                ' Thumbnails use the FileName just inserted; WriteThumbnail quietly skips files
                ' that aren't there.
                If mCreateThumbnail AndAlso table.TableName = "Images" Then
                    WriteThumbnail(CStr(row("FileName")))
                End If
            Next
        Next

    End Sub

    Private Sub RecordSyncDate(ByVal source As NpgsqlConnection, ByVal startTime As DateTime)
        ' An upsert: the first run for a tag inserts the row and later runs overwrite its date
        ' with the run's start time.
        Execute(source, "INSERT INTO SyncSets (SyncTag, LastSyncDate) VALUES (@p0, @p1) ON CONFLICT (SyncTag) DO UPDATE SET LastSyncDate = EXCLUDED.LastSyncDate", mSyncTag, startTime)
    End Sub

    ''' <summary>
    ''' The image scaled to at most 150 pixels on its longer side, saved as JPEG in mThumbPath.
    ''' </summary>
    Private Sub WriteThumbnail(ByVal imageFile As String)

        If Not IO.File.Exists(imageFile) Then Return

        Using picture As Image = Image.FromFile(imageFile)
            ' A 3000×1500 image gives scale 0.05 and a 150×75 thumbnail; a 100×80 image gives
            ' Min(1, 1.5) = 1, so small images are never enlarged.
            Dim scale As Double = Math.Min(1, 150 / Math.Max(picture.Width, picture.Height))
            Using thumbnail As New Bitmap(picture, CInt(picture.Width * scale), CInt(picture.Height * scale))
                ' The name keeps only the base file name, so two images with the same base name
                ' write to the same thumbnail file.
                thumbnail.Save(IO.Path.Combine(mThumbPath, IO.Path.GetFileNameWithoutExtension(imageFile) & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        End Using

    End Sub

    Private Sub PointIntoImageFolder(ByVal row As DataRow)
        ' Only the file name survives: a FileName of \\srv\img\00123.tif becomes
        ' mImagePath\00123.tif.
        row("FileName") = IO.Path.Combine(mImagePath, IO.Path.GetFileName(CStr(row("FileName"))))
    End Sub

    Public Sub WriteToFullLog(ByVal text As String)
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        ' The log sits beside the running assembly and gets one timestamped line per call.
        IO.File.AppendAllText(IO.Path.Combine(folder, "SyncLog.txt"), String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{2}", Now, text, Environment.NewLine))
    End Sub

#End Region

#Region " Historical index "

    Public Function GetHistoricalCount() As Integer
        Using source As NpgsqlConnection = OpenConnection(mSrcServer, mSrcDB)
            ' The total number of rows SyncHistoric copies, which matches its one ShowProgress
            ' call per inserted row.
            Return CInt(Scalar(source, "SELECT (SELECT COUNT(*) FROM HistoricIndex) + (SELECT COUNT(*) FROM HistoricImages)"))
        End Using
    End Function

    Public Function WarnDelete() As Boolean
        Return MessageBox.Show("The iDoc historical index will be deleted and replaced. Continue?", "iDoc Sync", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes
    End Function

    Public Sub SyncHistoric()
        Using source As NpgsqlConnection = OpenConnection(mSrcServer, mSrcDB), destination As NpgsqlConnection = OpenConnection(mDestServer, mDestDB)
            ' Both source tables are read whole into memory before anything in the destination is
            ' deleted.
            ReplaceHistoric(destination, LoadWholeTable(source, "HistoricIndex"), LoadWholeTable(source, "HistoricImages"))
        End Using
    End Sub

    Public Sub WriteHistoricIndex(ByVal path As String)
        WriteHistoricTable("HistoricIndex", path)
    End Sub

    Public Sub WriteHistoricImages(ByVal path As String)
        WriteHistoricTable("HistoricImages", path)
    End Sub

    Public Function GetHistoricalFileCount(ByVal indexFile As String, ByVal imagesFile As String) As Integer
        ' Both names are combined with mFilePath by ReadTableFile. The sum matches the per-row
        ' progress calls that ImportHistoric makes.
        Return ReadTableFile(indexFile).Rows.Count + ReadTableFile(imagesFile).Rows.Count
    End Function

    Public Sub ImportHistoric()

        ' Reads fixed names under mFilePath, whatever paths were given to WriteHistoricIndex and
        ' WriteHistoricImages. ReplaceHistoric relies on each table's TableName, which comes from
        ' the schema written with the file.
        Dim images As DataTable = ReadTableFile("historic_images.xml")
        For Each row As DataRow In images.Rows
            PointIntoImageFolder(row)
        Next

        Using destination As NpgsqlConnection = OpenConnection(mDestServer, mDestDB)
            ReplaceHistoric(destination, ReadTableFile("historic.xml"), images)
        End Using

    End Sub

    Private Sub WriteHistoricTable(ByVal tableName As String, ByVal path As String)

        Dim table As DataTable
        Using source As NpgsqlConnection = OpenConnection(mSrcServer, mSrcDB)
            table = LoadWholeTable(source, tableName)
        End Using

        ' The connection is already closed here; the loop only advances progress once per row
        ' before the single WriteXml call.
        For Each row As DataRow In table.Rows
            frmMain.ShowProgress()
        Next
        table.WriteXml(path, XmlWriteMode.WriteSchema)

    End Sub

    Private Function ReadTableFile(ByVal fileName As String) As DataTable
        Dim table As New DataTable
        ' DataTable.ReadXml needs a schema in the file, which WriteHistoricTable supplies with
        ' WriteSchema.
        table.ReadXml(IO.Path.Combine(mFilePath, fileName))
        Return table
    End Function

    ''' <summary>
    ''' Empties the iDoc tables of the same names, then inserts every row, showing progress per row.
    ''' </summary>
    Private Sub ReplaceHistoric(ByVal destination As NpgsqlConnection, ByVal ParamArray tables As DataTable())

        ' All tables are emptied before any insert starts.
        For Each table As DataTable In tables
            Execute(destination, "DELETE FROM " & table.TableName)
        Next

        For Each table As DataTable In tables
            For Each row As DataRow In table.Rows
                InsertRow(destination, table.TableName, row)
                frmMain.ShowProgress()
            Next
        Next

    End Sub

#End Region

#Region " Database "

    ''' <summary>
    ''' PostgreSQL through Npgsql; with no user name it logs in as the operating-system user.
    ''' </summary>
    Friend Function OpenConnection(ByVal server As String, ByVal database As String) As NpgsqlConnection
        Dim connection As New NpgsqlConnection(String.Format("Host={0};Database={1}", server, database))
        ' The connection comes back open; every caller here wraps it in Using, which closes it.
        connection.Open()
        Return connection
    End Function

    ''' <summary>
    ''' The values become the parameters @p0, @p1 and so on.
    ''' </summary>
    Private Function NewCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
        Dim command As New NpgsqlCommand(sql, connection)
        For index As Integer = 0 To values.Length - 1
            ' The index gives the name, so values(0) binds @p0 and values(1) binds @p1.
            command.Parameters.AddWithValue("p" & index, values(index))
        Next
        Return command
    End Function

    Friend Sub Execute(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values As Object())
        Using command As NpgsqlCommand = NewCommand(connection, sql, values)
            command.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Scalar(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Using command As NpgsqlCommand = NewCommand(connection, sql, values)
            ' ExecuteScalar returns the first column of the first row, or Nothing when the query
            ' yields no rows.
            Return command.ExecuteScalar()
        End Using
    End Function

    Friend Function LoadTable(ByVal connection As NpgsqlConnection, ByVal tableName As String, ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Dim table As New DataTable(tableName)
        Using adapter As New NpgsqlDataAdapter(NewCommand(connection, sql, values))
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Private Function LoadWholeTable(ByVal connection As NpgsqlConnection, ByVal tableName As String) As DataTable
        ' No values, so the query carries no parameters.
        Return LoadTable(connection, tableName, "SELECT * FROM " & tableName)
    End Function

    Private Sub InsertRow(ByVal connection As NpgsqlConnection, ByVal tableName As String, ByVal row As DataRow)
        Dim columns As DataColumn() = row.Table.Columns.Cast(Of DataColumn)().ToArray()
        ' ItemArray is in ordinal order, so @p{Ordinal} lines up with it: columns DocumentID and
        ' Name give "INSERT INTO Parties (DocumentID, Name) VALUES (@p0, @p1)". The DataTable's
        ' column names must exist in the destination table.
        Dim sql As String = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", tableName,
                                          String.Join(", ", columns.Select(Function(column) column.ColumnName)),
                                          String.Join(", ", columns.Select(Function(column) "@p" & column.Ordinal)))
        Execute(connection, sql, row.ItemArray)
    End Sub

#End Region

End Module
