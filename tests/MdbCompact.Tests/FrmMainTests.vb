' The jobs of ../shared/JOBS.md, driven through frmMain as the program shows it.
Public Class FrmMainTests

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        ' Find searches child controls at every depth and takes the first match, so a misspelt
        ' name fails with an index error rather than returning Nothing.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Runs the action while a timer closes every other window that opens, and returns the titles
    ' and captions of those windows.
    Private Shared Function Answering(ByVal form As Form, ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread through the message loop, so its ticks
        ' still fire while the action sits blocked in a modal dialog's own loop.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' Any visible form other than the main one counts as the
                                       ' box to answer, whether a message box or a folder dialog.
                                       Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form AndAlso f.Visible)
                                       ' If nothing has opened yet, the tick does nothing and
                                       ' waits for the next one, 200 ms later.
                                       If box Is Nothing Then Return
                                       texts.Add(box.Text)
                                       ' The texts of the box's direct child controls are
                                       ' collected as well as its title, so a message can be
                                       ' checked whether it shows in the title or in a label.
                                       texts.AddRange(box.Controls.Cast(Of Control).Select(Function(c) c.Text))
                                       box.Close()
                                   End Sub
            timer.Start()
            action()
        End Using
        ' The list holds only what was captured before the action returned.
        Return texts
    End Function

    ' Root reads every folder, so the unreadable-folder case takes nobody's file rights on its thread.
    Private Declare Function setfsuid Lib "libc" (ByVal user As Integer) As Integer
    Private Declare Function chmod Lib "libc" (ByVal path As String, ByVal mode As Integer) As Integer

    <Fact>
    Public Sub StartShowsItalianCaptionsStatusAndTitle()
        Using form As New frmMain
            form.Show()
            Assert.StartsWith("MDB Compact 1.0 - ", form.Text)
            Assert.Equal("Cartella", Find(Of GroupBox)(form, "gbFolder").Text)
            Assert.Equal("Sfoglia...", Find(Of Button)(form, "btnSfoglia").Text)
            Assert.Equal("Sottocartelle", Find(Of CheckBox)(form, "cbSubFolder").Text)
            Assert.Equal("Compatta selezionato", Find(Of Button)(form, "btnCompact").Text)
            Assert.Equal("Esci", Find(Of Button)(form, "btnEsci").Text)
            Dim headers = Find(Of DataGridView)(form, "dgv").Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)
            Assert.Equal({"File", "Prima (KB)", "Dopo (KB)"}, headers)
            Assert.Equal("Pronto", Find(Of Label)(form, "lblStatus").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SubfolderBoxSwitchesCompactCaption()
        Using form As New frmMain
            form.Show()
            Dim box = Find(Of CheckBox)(form, "cbSubFolder")
            box.Checked = True
            Assert.Equal("Compatta selezionato e sottocartelle", Find(Of Button)(form, "btnCompact").Text)
            box.Checked = False
            Assert.Equal("Compatta selezionato", Find(Of Button)(form, "btnCompact").Text)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseAsksForFolderAndFillsTextBox()
        Using form As New frmMain
            form.Show()
            ' The dialog is reached through a non-public instance property so its path can be set
            ' in advance; the test then expects that path to appear in the text box.
            Dim dialog = CType(GetType(frmMain).GetProperty("fbd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), FolderBrowserDialog)
            dialog.SelectedPath = Path.GetTempPath()
            Dim texts = Answering(form, Sub() Find(Of Button)(form, "btnSfoglia").PerformClick())
            Assert.Contains("Seleziona una cartella", texts)
            Assert.Equal(Path.GetTempPath(), Find(Of TextBox)(form, "txtCartella").Text)
        End Using
    End Sub

    ' Under Mono, Application.Exit ends every later modal loop at once; xunit's fixed order runs
    ' this test last.
    <Fact>
    Public Sub EsciClosesTheWindow()
        Dim form As New frmMain
        form.Show()
        Find(Of Button)(form, "btnEsci").PerformClick()
        Assert.False(form.Visible)
    End Sub

    ' Writes a Jet file of the given version (0: Jet 3, 2048-byte pages; else Jet 4, 4096) whose
    ' pages are blank where asked.
    Private Shared Sub WriteJet(ByVal file As String, ByVal version As Byte, ByVal ParamArray blank As Boolean())
        ' A version byte of 0 means 2048-byte pages, the same test CompactDatabase applies at
        ' offset 0x14.
        Dim pageSize As Integer = If(version = 0, 2048, 4096)
        Dim data(blank.Length * pageSize - 1) As Byte
        Text.Encoding.ASCII.GetBytes("Standard Jet DB").CopyTo(data, 4)
        data(&H14) = version
        For page As Integer = 0 To blank.Length - 1
            ' Each page that is not blank gets a 1 in its last byte, so CompactDatabase keeps it;
            ' blank pages stay all zero and are dropped.
            If Not blank(page) Then data(page * pageSize + pageSize - 1) = 1
        Next
        System.IO.File.WriteAllBytes(file, data)
    End Sub

    ' Clicks the compact button and returns the grid as "file before after yellow" lines.
    Private Shared Function Compact(ByVal form As Form, ByVal folder As String, ByVal subfolders As Boolean) As String()
        Find(Of TextBox)(form, "txtCartella").Text = folder
        Find(Of CheckBox)(form, "cbSubFolder").Checked = subfolders
        Find(Of Button)(form, "btnCompact").PerformClick()
        ' Rows are sorted ordinally so the expected arrays don't depend on the order the files
        ' were found in; the last field is True only for rows painted yellow.
        Return Find(Of DataGridView)(form, "dgv").Rows.Cast(Of DataGridViewRow) _
            .Select(Function(r) $"{r.Cells(0).Value} {r.Cells(1).Value} {r.Cells(2).Value} {r.DefaultCellStyle.BackColor = Color.Yellow}") _
            .OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    <Fact>
    Public Sub CompactShrinksMdbFilesInFolderAndSubfolders()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The upper-case extension of b.MDB checks that files are matched without regard to case.
        Dim a = Path.Combine(folder, "a.mdb"), b = Path.Combine(folder, "b.MDB"), c = Path.Combine(folder, "sub", "c.mdb")
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        Try
            WriteJet(a, 1, False, True, False, True)
            WriteJet(b, 1, False, False)
            WriteJet(c, 0, False, True, True, True, False)
            ' The text file is expected to be ignored, so only two files are found.
            System.IO.File.WriteAllText(Path.Combine(folder, "note.txt"), "not a database")
            Using form As New frmMain
                form.Show()
                Dim status = Find(Of Label)(form, "lblStatus")

                ' For a, four 4096-byte pages are 16 KB, and dropping the two blank ones leaves 8;
                ' b has no blank page and stays at 8, unhighlighted.
                Assert.Equal({$"{a} 16 8 True", $"{b} 8 8 False"}, Compact(form, folder, False))
                Assert.Equal("File trovati: 2; File compattati: 1; Spazio liberato: 8", status.Text)
                ' Without subfolders, c keeps its five 2048-byte pages, 10240 bytes.
                Assert.Equal(10240, New FileInfo(c).Length)

                WriteJet(a, 1, False, True, False, True)
                ' c drops three blank pages, 10 KB to 4 KB, so the space freed is 8 from a plus 6
                ' from c, 14.
                Assert.Equal({$"{a} 16 8 True", $"{b} 8 8 False", $"{c} 10 4 True"}, Compact(form, folder, True))
                Assert.Equal("File trovati: 3; File compattati: 2; Spazio liberato: 14", status.Text)
                Assert.Equal({8192L, 8192L, 4096L}, {a, b, c}.Select(Function(f) New FileInfo(f).Length))

                ' A subfolder that can't be read is reported in a box titled Errore and skipped.
                Dim locked = Directory.CreateDirectory(Path.Combine(folder, "locked")).FullName
                ' The locked folder loses all permissions, while folder and sub are opened to
                ' everyone (octal 777) so the unprivileged user can still read them.
                chmod(locked, 0) : chmod(folder, &O777) : chmod(Path.Combine(folder, "sub"), &O777)
                ' setfsuid returns the previous file-system user, which is restored afterwards.
                Dim user = setfsuid(65534)
                Try
                    Dim rows As String() = Nothing
                    Assert.Contains("Errore", Answering(form, Sub() rows = Compact(form, folder, True)))
                    ' Every file is already compact, so before and after match and no row is
                    ' yellow.
                    Assert.Equal({$"{a} 8 8 False", $"{b} 8 8 False", $"{c} 4 4 False"}, rows)
                    Assert.Equal("File trovati: 3; File compattati: 0; Spazio liberato: 0", status.Text)
                Finally
                    setfsuid(user)
                End Try
            End Using
        Finally
            ' The folder is deleted recursively, after the file-system user has been restored.
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
