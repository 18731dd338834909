' FileVersions through Form1 and My.Application: start, choose a folder, search, remember the choices.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh random folder under the temp path, because xUnit builds a new
    ''' instance of the class for every test, and Dispose deletes it afterwards.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly versioned As String = GetType(Global.FileVersions.Form1).Assembly.Location
    Private ReadOnly form As New Global.FileVersions.Form1()

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' Copying the assembly that holds Form1 gives the search one file with a real version
        ' resource, which the Row helper reads back as the expected version.
        File.Copy(versioned, Path.Combine(folder, "versioned.dll"))
        ' These text files carry no version resource, so their version column is expected to be
        ' empty.
        File.WriteAllText(Path.Combine(folder, "plain.dll"), "no version")
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "text")
        File.WriteAllText(Path.Combine(folder, "sub", "inner.dll"), "in a subfolder")
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    ' Runs action while a timer answers each modal window it opens (message box or folder browser)
    ' with result, after whileOpen; returns the text of each message box shown.
    Private Function Answering(action As Action, result As DialogResult, Optional whileOpen As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Only the first open form whose Modal flag is set is answered; when none is open
                ' yet, the tick returns and the next tick, 100 ms later, tries again.
                Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If dialog Is Nothing Then Return
                whileOpen?.Invoke()
                ' The private msgbox_text field is looked up by reflection, and a dialog whose
                ' type lacks it adds no entry to the list.
                Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then messages.Add(CStr(text.GetValue(dialog)))
                ' Setting DialogResult on a modal form closes it, which lets the blocked action
                ' continue.
                dialog.DialogResult = result
            End Sub
        timer.Start()
        ' The action blocks while a modal window is open, and the Windows Forms timer still ticks
        ' inside that window's message loop on the same thread.
        action()
        ' Disposing the timer here means dialogs opened later are left unanswered.
        timer.Dispose()
        Return messages
    End Function

    Private Function Search(directory As String, extension As String, subfolders As Boolean) As List(Of String)
        form.input_SearchDirectory.Text = directory
        form.input_FileExtension.Text = extension
        form.check_SearchSubDirs.Checked = subfolders
        Return Answering(AddressOf form.btn_Search.PerformClick, DialogResult.OK)
    End Function

    Private Function Rows() As List(Of String)
        ' Each row becomes its cell values joined by "|" and the rows are sorted, so the
        ' assertions do not depend on the grid's order; "inner.dll|…" therefore sorts before
        ' "plain.dll|…".
        Return form.dgv1.Rows.Cast(Of DataGridViewRow).
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).
            OrderBy(Function(r) r).ToList()
    End Function

    Private Function Row(ParamArray names As String()) As String
        ' Row("sub", "inner.dll") gives "inner.dll|<folder>\sub\inner.dll|", with an empty
        ' version.
        Dim file = Path.Combine({folder}.Concat(names).ToArray())
        Dim version = If(names.Last() = "versioned.dll", FileVersionInfo.GetVersionInfo(versioned).FileVersion, "")
        Return names.Last() & "|" & file & "|" & version
    End Function

    <Fact>
    Public Sub Start_OpensMainFormFilledFromSettings()
        Dim settings = Global.FileVersions.My.MySettings.Default
        settings.rootPath = folder
        settings.fileEXT = ".dll"
        settings.recursive = True
        Dim app = Global.FileVersions.My.MyProject.Application
        ' OnCreateMainForm is protected, so it is invoked by reflection after the settings are
        ' written, just as the application does at startup.
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)

        Dim main = Global.FileVersions.My.MyProject.Forms.Form1
        Assert.Equal("FileVersions", main.Text)
        Assert.NotNull(main.Icon)
        Assert.Equal(folder, main.input_SearchDirectory.Text)
        Assert.Equal(".dll", main.input_FileExtension.Text)
        Assert.True(main.check_SearchSubDirs.Checked)
        ' Clearing the default instance keeps this form from leaking into other tests.
        Global.FileVersions.My.MyProject.Forms.Form1 = Nothing
    End Sub

    <Fact>
    Public Sub ChooseFolder_PutsChosenPathInTheBox_CancelLeavesIt()
        ' Control.OnClick is protected; calling it raises the text box's Click event without a
        ' real mouse click.
        Dim click = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim browser = form.FolderBrowserDialog1
        form.input_SearchDirectory.Text = "before"

        Answering(Sub() click.Invoke(form.input_SearchDirectory, {EventArgs.Empty}), DialogResult.Cancel)
        Assert.Equal("before", form.input_SearchDirectory.Text)

        ' whileOpen sets SelectedPath while the browser is still open, before OK closes it.
        Answering(Sub() click.Invoke(form.input_SearchDirectory, {EventArgs.Empty}), DialogResult.OK,
                  Sub() browser.SelectedPath = folder)
        Assert.Equal("Select Folder To Search", browser.Description)
        Assert.Equal(folder, form.input_SearchDirectory.Text)
    End Sub

    <Fact>
    Public Sub Search_ListsFilesWithExtensionAndVersion_ThenSaysComplete()
        ' Exactly one message box appears, reading "Search Complete".
        Assert.Equal({"Search Complete"}, Search(folder, ".dll", False))
        Assert.Equal({Row("plain.dll"), Row("versioned.dll")}, Rows())

        ' A second search replaces the rows of the first.
        Search(folder, ".txt", False)
        Assert.Equal({Row("notes.txt")}, Rows())
    End Sub

    <Fact>
    Public Sub Search_WithSubdirectories_ListsSubfolderFilesToo()
        Assert.Equal({"Search Complete"}, Search(folder, ".dll", True))
        Assert.Equal({Row("sub", "inner.dll"), Row("plain.dll"), Row("versioned.dll")}, Rows())
    End Sub

    <Fact>
    Public Sub Search_WithEmptyExtension_ListsEveryFile()
        Search(folder, "", False)
        Assert.Equal({Row("notes.txt"), Row("plain.dll"), Row("versioned.dll")}, Rows())
    End Sub

    <Fact>
    Public Sub Search_WithEmptyFolderBox_DoesNothing()
        ' An empty folder box shows no message box and adds no rows.
        Assert.Empty(Search("", ".dll", True))
        Assert.Empty(Rows())
    End Sub

    <Fact>
    Public Sub Search_InMissingFolder_ShowsTheErrorAndNoRow()
        Dim missing = Path.Combine(folder, "missing")
        Dim messages = Search(missing, ".dll", False)
        ' Assert.Single requires exactly one message, and that message must contain the missing
        ' path.
        Assert.Contains(missing, Assert.Single(messages))
        Assert.Empty(Rows())
    End Sub

    <Fact>
    Public Sub Choices_SetInTheControls_AreSavedOnShutdownAndLoadedAtNextStart()
        form.input_SearchDirectory.Text = folder
        form.input_FileExtension.Text = ".exe"
        form.check_SearchSubDirs.Checked = True
        Dim app = Global.FileVersions.My.MyProject.Application
        ' OnShutdown is invoked by reflection to save the control values, as happens when the
        ' application closes.
        app.GetType().GetMethod("OnShutdown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)

        ' A new MySettings instance reads the stored values instead of reusing the in-memory
        ' Default object.
        Dim loaded As New Global.FileVersions.My.MySettings()
        Assert.Equal(folder, loaded.rootPath)
        Assert.Equal(".exe", loaded.fileEXT)
        Assert.True(loaded.recursive)
    End Sub
End Class
