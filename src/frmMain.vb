Imports System.Windows.Forms
Imports ZENRATOR.Controls

Public Class frmMain

#Region " Fields "

    Private _syncTotal As Integer = 0
    Private _currentCount As Integer = 0

#End Region

#Region " Methods "

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadSectionList()
        Me.lblVersion.Text = String.Format("v{0}", Application.ProductVersion)

    End Sub

    ''' <summary>
    ''' Every section starts checked. Items are appended, so a second call would list each section
    ''' twice.
    ''' </summary>
    Public Sub LoadSectionList()

        With SelectedSections

            .Items.Add("Documents", True)
            .Items.Add("Parties", True)
            .Items.Add("Legals", True)
            .Items.Add("Related", True)
            .Items.Add("Assessor Numbers", True)
            .Items.Add("Collateral", True)
            .Items.Add("Custom Fields", True)
            .Items.Add("Classes", True)
            .Items.Add("Fees", True)
            .Items.Add("Images", True)

        End With

    End Sub

    ''' <summary>
    ''' Matching is by item text, so these strings must stay identical to those in LoadSectionList.
    ''' Sections that are not checked are left unset on SyncSections.
    ''' </summary>
    Private Function GetSelectedSections() As SyncSections

        Dim sections As New SyncSections

        For Each index As Integer In SelectedSections.CheckedIndices

            Select Case SelectedSections.Items.Item(index)
                Case "Documents"
                    sections.Document = True
                Case "Parties"
                    sections.Parties = True
                Case "Legals"
                    sections.Legals = True
                Case "Related"
                    sections.Related = True
                Case "Assessor Numbers"
                    sections.AssessorNumbers = True
                Case "Collateral"
                    sections.Collateral = True
                Case "Custom Fields"
                    sections.CustomFields = True
                Case "Classes"
                    sections.Classes = True
                Case "Fees"
                    sections.Fees = True
                Case "Images"
                    sections.Images = True
            End Select


        Next

        Return sections

    End Function

    Private Sub btnBrowseThumbPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseThumbPath.Click

        If Me.dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.txtThumbPath.Text = Me.dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSync.Click

        Dim ErrorOccurred As Boolean
        Dim sections As SyncSections = GetSelectedSections()
        Dim RetVal As DialogResult = DialogResult.OK

        ' Disabled first because ShowProgress pumps messages, and a second click would start
        ' another run.
        btnSync.Enabled = False
        Dim StartTime As DateTime = Now

        ' The mode comes from the button caption that tabMain_SelectedIndexChanged sets. Changing
        ' those captions here or there breaks the match. The designer's initial "Sync" matches the
        ' first tab.
        Select Case Me.btnSync.Text.ToLower
            Case "sync"

                mSrcServer = Me.sqlDocuPro.ServerName
                mSrcDB = Me.sqlDocuPro.DatabaseName
                mDestServer = Me.sqliDoc.ServerName
                mDestDB = Me.sqliDoc.DatabaseName
                mCreateThumbnail = Me.chkCreateThumbs.Checked
                mThumbPath = Me.txtThumbPath.Text
                mExportAll = Me.radSyncAll.Checked

                ' The "No filter (archive)" option maps to FilterMode.Archive.
                If Me.radFilterNone.Checked Then
                    mFilter = FilterMode.Archive
                ElseIf Me.radFilterFlaggedValidated.Checked Then
                    mFilter = FilterMode.FlaggedValidated
                Else
                    mFilter = FilterMode.Flagged
                End If

                ' An empty box leaves mSyncTag at whatever an earlier run set.
                If Not String.IsNullOrEmpty(Me.txtSyncSet.Text) Then
                    mSyncTag = Me.txtSyncSet.Text
                End If

                ' Each run catches its exceptions and reports them through the log.
                Try
                    Call DoSync(sections)
                Catch ex As Exception
                    WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
                    ErrorOccurred = True
                End Try

            Case "export"

                mSrcServer = Me.sqlExportDocuPro.ServerName
                mSrcDB = Me.sqlExportDocuPro.DatabaseName
                mFilePath = Me.txtExportPath.Text
                mExportAll = Me.radExportAll.Checked
                If Me.radExportFilterNone.Checked Then
                    mFilter = FilterMode.Archive
                ElseIf Me.radExportFilterFlaggedValidated.Checked Then
                    mFilter = FilterMode.FlaggedValidated
                Else
                    mFilter = FilterMode.Flagged
                End If

                If Not String.IsNullOrEmpty(Me.txtExportSet.Text) Then
                    mSyncTag = Me.txtExportSet.Text
                End If

                Try
                    Call DoExport()
                Catch ex As Exception
                    WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
                    ErrorOccurred = True
                End Try

            Case "import"
                Dim isValid As Boolean = True

                ' Checks run in order and stop at the first failure. RetVal becomes Cancel, so no
                ' completion message is shown.
                If String.IsNullOrWhiteSpace(Me.txtImportPath.Text) Then
                    MessageBox.Show(Me, "Please enter the import path.", "Invalid Import Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    isValid = False
                    RetVal = DialogResult.Cancel
                ElseIf String.IsNullOrWhiteSpace(Me.sqlImportiDoc.ServerName) Then
                    MessageBox.Show(Me, "Please enter the Destination Server.", "Invalid Destination Server", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    isValid = False
                    RetVal = DialogResult.Cancel
                ElseIf String.IsNullOrWhiteSpace(Me.sqlImportiDoc.DatabaseName) Then
                    MessageBox.Show(Me, "Please enter the Destination Database.", "Invalid Destination Database", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    isValid = False
                    RetVal = DialogResult.Cancel
                ElseIf Not IO.Directory.Exists(Me.txtImportPath.Text) Then
                    MessageBox.Show(Me, "Please enter a valid Import Path.", "Invalid Import Path", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    isValid = False
                    RetVal = DialogResult.Cancel
                End If

                If isValid Then
                    mDestServer = Me.sqlImportiDoc.ServerName
                    mDestDB = Me.sqlImportiDoc.DatabaseName
                    mFilePath = Me.txtImportPath.Text
                    mImagePath = Me.txtImagePath.Text
                    mCreateThumbnail = Me.chkFileCreateThumbs.Checked
                    mThumbPath = Me.txtImportThumbPath.Text
                    CreateImageRecordsIfImageDoesNotExist = Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.Checked
                    Try
                        RetVal = DoImport()
                    Catch ex As Exception
                        WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
                        ErrorOccurred = True
                    End Try
                End If

        End Select

        btnSync.Enabled = True

        ' RetVal only changes for import, so sync and export always reach this message unless an
        ' error was caught. Minutes are shown unformatted: 90 seconds prints as 1.5.
        If RetVal = Windows.Forms.DialogResult.OK AndAlso Not ErrorOccurred Then
            Dim TimeSpent As TimeSpan = Now - StartTime
            MessageBox.Show("Sync completed in " & TimeSpent.TotalMinutes & " minutes.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf ErrorOccurred Then
            MessageBox.Show("Error occurred during sync - please check the SyncLog.txt log file for details.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnExportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportPath.Click

        If Me.dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.txtExportPath.Text = Me.dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnImportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportPath.Click

        If Me.dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.txtImportPath.Text = Me.dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnImagePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImagePath.Click

        If Me.dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.txtImagePath.Text = Me.dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub btnImportThumbPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportThumbPath.Click

        If Me.dlgFolder.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.txtImportThumbPath.Text = Me.dlgFolder.SelectedPath
        End If

    End Sub

    Private Sub tabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged

        If tabMain.SelectedTab Is tabDirectSync Then
            Me.btnSync.Text = "Sync"
        ElseIf tabMain.SelectedTab Is tabExport Then
            Me.btnSync.Text = "Export"
        ElseIf tabMain.SelectedTab Is tabImport Then
            Me.btnSync.Text = "Import"
        End If

    End Sub

    Private Sub SyncHistoricIndexButton_Click(sender As Object, e As EventArgs) Handles SyncHistoricIndexButton.Click
        SyncHistoricIndexButton.Enabled = False

        mSrcServer = Me.sqlDocuPro.ServerName
        mSrcDB = Me.sqlDocuPro.DatabaseName
        mDestServer = Me.sqliDoc.ServerName
        mDestDB = Me.sqliDoc.DatabaseName

        Try
            ' In order to show the progress while writing the historic index to disk, we need to know the count going in
            _syncTotal = GetHistoricalCount()
            _currentCount = 0

            ' SyncHistoric runs only if WarnDelete returns True. Otherwise the button is simply
            ' re-enabled.
            If WarnDelete() Then
                SyncHistoric()
                MessageBox.Show("Sync completed.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
            MessageBox.Show("Error occurred during sync - please check the SyncLog.txt log file for details.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        SyncHistoricIndexButton.Enabled = True
    End Sub

    Private Sub ExportHistoricIndexButton_Click(sender As Object, e As EventArgs) Handles ExportHistoricIndexButton.Click
        ExportHistoricIndexButton.Enabled = False

        mSrcServer = Me.sqlExportDocuPro.ServerName
        mSrcDB = Me.sqlExportDocuPro.DatabaseName
        mFilePath = Me.txtExportPath.Text

        Try
            ' In order to show the progress while writing the historic index to disk, we need to know the count going in
            _syncTotal = GetHistoricalCount()
            _currentCount = 0

            ' The file names are appended to the export path with a backslash. They must match the
            ' names GetHistoricalFileCount reads on import.
            WriteHistoricIndex(txtExportPath.Text & "\historic.xml")

            ' Images are written after the index, in a separate file, both in the same export folder.
            WriteHistoricImages(txtExportPath.Text & "\historic_images.xml")

            MessageBox.Show("Sync completed.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
            MessageBox.Show("Error occurred during sync - please check the SyncLog.txt log file for details.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ExportHistoricIndexButton.Enabled = True
    End Sub

    Private Sub ImportHistoricIndexButton_Click(sender As Object, e As EventArgs) Handles ImportHistoricIndexButton.Click
        ImportHistoricIndexButton.Enabled = False

        mDestServer = Me.sqlImportiDoc.ServerName
        mDestDB = Me.sqlImportiDoc.DatabaseName
        mFilePath = Me.txtImportPath.Text
        mImagePath = Me.txtImagePath.Text

        Try
            ' In order to show the progress while writing the historic index to disk, we need to know the count going in
            _syncTotal = GetHistoricalFileCount("historic.xml", "historic_images.xml")
            _currentCount = 0

            ' The import only proceeds after WarnDelete returns True.
            If WarnDelete() Then
                ImportHistoric()
                MessageBox.Show("Sync completed.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            WriteToFullLog(String.Format("Exception Occurred: {0}", ex.ToString))
            MessageBox.Show("Error occurred during sync - please check the SyncLog.txt log file for details.", "iDoc Sync", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ImportHistoricIndexButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Called once per record processed. _syncTotal must be set above zero before the first call,
    ''' and calls must not outnumber it. Otherwise the percentage is infinite or above 100, and the
    ''' progress bar (maximum 100) rejects it. Example: the 3rd call of 8 gives 37.5, which converts
    ''' to 38.
    ''' </summary>
    Public Sub ShowProgress()

        Dim percent As Decimal

        _currentCount += 1

        percent = _currentCount / _syncTotal * 100

        progSync.Value = percent

        lblStatus.Text = "Syncing " & _currentCount & " of " & _syncTotal
        ' DoEvents lets the label and bar repaint while the work runs on the UI thread. It also
        ' processes clicks, so the buttons are disabled around each run.
        Application.DoEvents()

    End Sub

#End Region

End Class
