' Lists the files in a chosen folder, and optionally its subfolders, that match a typed extension,
' with each file's name, full path and file version in the grid. Clicking the folder box opens a
' folder picker that fills it. The search button reads both boxes and fills the grid. Any error
' ends the search with its message shown.
Imports System.IO

Public Class Form1

    Private Sub btn_Search_Click(sender As Object, e As EventArgs) Handles btn_Search.Click
        doSearch()
    End Sub

    Private Sub doSearch()

        Dim srchDir As String = input_SearchDirectory.Text
        Dim fExt As String = input_FileExtension.Text

        ' With no folder chosen, nothing happens and the grid keeps its old rows.
        If Not (String.IsNullOrEmpty(srchDir)) Then
            ' Each search shows its own rows alone, and the button waits until it ends.
            dgv1.Rows.Clear()
            btn_Search.Enabled = False

            Try
                Dim srchFiles As IEnumerable(Of String)

                Dim searchOpt As SearchOption

                If check_SearchSubDirs.Checked Then
                    searchOpt = SearchOption.AllDirectories
                Else
                    searchOpt = SearchOption.TopDirectoryOnly
                End If
                ' The pattern is "*" plus the extension, so an empty extension matches every file
                ' and ".dll" gives "*.dll".
                srchFiles = Directory.EnumerateFiles(srchDir, "*" & fExt, searchOpt)

                Dim fvi As FileVersionInfo = Nothing
                Dim ver As String
                Dim fi As FileInfo
                ' Files are enumerated lazily, so an access error partway through reaches the
                ' Catch after earlier rows are already shown.
                For Each file As String In srchFiles
                    fvi = FileVersionInfo.GetVersionInfo(file)
                    ' FileVersion is Nothing for files without version info, leaving the cell
                    ' blank.
                    ver = fvi.FileVersion
                    fi = New FileInfo(file)
                    dgv1.Rows.Add(fi.Name, fi.FullName, ver)
                    ' Lets the grid repaint between files during a long scan.
                    Application.DoEvents()
                Next


                MsgBox("Search Complete", MsgBoxStyle.Information)

            Catch ex As Exception
                MsgBox(ex.Message)

            Finally
                btn_Search.Enabled = True
            End Try
        End If

    End Sub

    Private Sub input_SearchDirectory_Click(sender As Object, e As EventArgs) Handles input_SearchDirectory.Click
        With FolderBrowserDialog1
            .SelectedPath = ""
            .Description = "Select Folder To Search"
        End With

        ' Cancelling leaves the box unchanged.
        If (FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
            input_SearchDirectory.Text = FolderBrowserDialog1.SelectedPath

        End If
    End Sub
End Class
