' Compacts Access MDB files in a chosen folder, optionally descending into subfolders, and lists
' each file's size before and after in a grid. The compact button resets four form-level counters
' and then calls the recursive routine. For each file, that routine has the Jet engine write a
' compacted copy beside it and moves the copy over the original, adding a grid row and updating
' the counters. When the walk ends, the status label reports files found, files shrunk and
' kilobytes saved.
Imports JRO

Public Class frmMain

#Region "Class Variables"
    ''' <summary>
    ''' contFind counts every .mdb file seen and contComp those that got smaller; the two totals sum
    ''' byte sizes before and after. CompactCartella only adds to all four, so they must be zeroed
    ''' before each run.
    ''' </summary>
    Private contFind As Integer = 0
    Private contComp As Integer = 0
    Private totalStartSize As Long = 0
    Private totalEndSize As Long = 0
#End Region

#Region "Form Load"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set Icon
        Me.Icon = My.Resources.icoMdbcompact

        ' Set Interface
        Me.Text = Version()                                 ' Form
        gbFolder.Text = My.Resources.gbFolderText           ' GroupBox
        btnSfoglia.Text = My.Resources.btnSfogliaText       ' Button Browse
        cbSubFolder.Text = My.Resources.cbSubFolderText     ' CheckBox
        cbSubFolder.Checked = False
        With dgv
            .Columns("File").HeaderText = My.Resources.dgvFile
            .Columns("Before").HeaderText = My.Resources.dgvBefore
            .Columns("After").HeaderText = My.Resources.dgvAfter
        End With
        btnEsci.Text = My.Resources.btnEsciText             ' Button Exit

        SetStatus(My.Resources.statusReady)
    End Sub
#End Region

#Region "Control Events"
    Private Sub btnSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        With fbd
            .Description = My.Resources.fbdDescription
            ' The dialog's result is not checked, so the text box takes whatever SelectedPath
            ' holds once the dialog closes.
            .ShowDialog()
        End With
        txtCartella.Text = fbd.SelectedPath
    End Sub

    Private Sub cbSubFolder_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbSubFolder.CheckedChanged
        If cbSubFolder.Checked Then
            btnCompact.Text = My.Resources.btnCompactTextSubfolder
        Else
            btnCompact.Text = My.Resources.btnCompactTextFolder
        End If
    End Sub

    Private Sub btnCompact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompact.Click
        Dim testo As String = txtCartella.Text
        ' Empty text, or a path that is not an existing folder, shows an alert and moves focus to
        ' Browse instead of starting a run.
        If testo.Length > 0 And My.Computer.FileSystem.DirectoryExists(testo) Then
            Me.Cursor = Cursors.WaitCursor
            ' Reset Grid
            With dgv
                .Rows.Clear()
                .Refresh()
            End With
            SetStatus(My.Resources.statusWait)
            ' Call Recursive function
            contFind = 0 : contComp = 0
            totalStartSize = 0 : totalEndSize = 0
            Try
                CompactCartella(testo, cbSubFolder.Checked)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Resources.msgTitleError)
            End Try
            ' Saved space is total before minus total after; for example 3,145,728 bytes before
            ' and 1,048,576 after leaves 2,097,152 bytes, shown as 2,048 KB.
            SetStatus(String.Format(My.Resources.statusResults, contFind, contComp, KbFormat(totalStartSize - totalEndSize)))
            ' After Wait Cursor
            Me.Cursor = Cursors.Default
        Else
            MessageBox.Show(My.Resources.msgText, My.Resources.msgTitleAlert)
            btnSfoglia.Select()
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Application.Exit()
    End Sub
#End Region

#Region "Core Function"
    ''' <summary>
    ''' Shrinks recursively all the MDB files found in the folder and all subfolders if recursively == true.
    ''' </summary>
    ''' <param name="cartella">The starting folder where to look recursively for MDB files.</param>
    Private Sub CompactCartella(ByVal cartella As String, ByVal recursively As Boolean)
        Dim strFileConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
        For Each strFile As String In My.Computer.FileSystem.GetFiles(cartella)
            ' The extension is lowercased before the comparison, so ".MDB" also matches; any other
            ' extension is skipped.
            If (My.Computer.FileSystem.GetFileInfo(strFile).Extension.ToLower() = ".mdb") Then
                ' MDB Found
                Dim startSize As Long = My.Computer.FileSystem.GetFileInfo(strFile).Length
                totalStartSize += startSize
                ' Try Compact
                Try
                    Dim je As New JetEngine
                    ' Jet writes the compacted copy to a separate file, which then replaces the
                    ' original with overwrite on. If compaction throws, the original is left
                    ' untouched.
                    je.CompactDatabase(strFileConn & strFile, strFileConn & strFile & "_temp")
                    My.Computer.FileSystem.MoveFile(strFile & "_temp", strFile, True)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, My.Resources.msgTitleError)
                    ' Removes a partial copy left by a failed compaction, so the next run does not
                    ' trip over it.
                    If My.Computer.FileSystem.FileExists(strFile & "_temp") Then My.Computer.FileSystem.DeleteFile(strFile & "_temp")
                End Try
                ' The size is read again even after a failure, so a failed file records an
                ' unchanged size and is not counted as compacted.
                Dim endSize As Long = My.Computer.FileSystem.GetFileInfo(strFile).Length
                totalEndSize += endSize

                ' Aggiunta Riga
                Dim idRiga As Integer = dgv.Rows.Add()
                With dgv.Rows(idRiga)
                    .Cells(0).Value = strFile
                    .Cells(1).Value = KbFormat(startSize)
                    .Cells(2).Value = KbFormat(endSize)
                    ' Only a file that became strictly smaller is highlighted and counted.
                    If startSize > endSize Then
                        .DefaultCellStyle.BackColor = Color.Yellow
                        contComp += 1
                    End If
                    .Selected = False
                End With
                ' Refresh Screen
                With dgv
                    ' The work runs on the UI thread, so scrolling to the newest row and forcing a
                    ' repaint lets the grid show progress during the run.
                    .FirstDisplayedScrollingRowIndex = idRiga
                    .Refresh()
                End With

                contFind += 1
            End If
        Next

        ' Subfolders are handled depth-first, after the files of the current folder.
        If recursively Then
            For Each cart As String In My.Computer.FileSystem.GetDirectories(cartella)
                ' A subfolder that can't be read is reported and skipped.
                Try
                    CompactCartella(cart, recursively)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, My.Resources.msgTitleError)
                End Try
            Next
        End If
    End Sub

    Private Function KbFormat(ByVal size As Long) As String
        ' Dividing by 1024 gives a Double, and N0 rounds it to a whole number with group
        ' separators; for example 5,000 bytes is 4.88, shown as "5".
        Return String.Format("{0:N0}", (size / 1024))
    End Function

#End Region

#Region "Form Utility"
    Private Function Version() As String
        With My.Application.Info
            Return "MDB Compact " & .Version.Major & "." & .Version.Minor & " - " & .Copyright
        End With
    End Function

    Private Sub SetStatus(ByVal status As String)
        With lblStatus
            .Text = status
            ' The repaint is forced so the label updates before the long synchronous compaction
            ' starts.
            .Refresh()
        End With
    End Sub
#End Region


End Class
