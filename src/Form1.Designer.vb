<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.input_FileExtension = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_Search = New System.Windows.Forms.Button()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.col_file = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_filepath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.input_SearchDirectory = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.check_SearchSubDirs = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search Directory:"
        '
        'input_FileExtension
        '
        Me.input_FileExtension.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.input_FileExtension.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "fileEXT", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.input_FileExtension.Location = New System.Drawing.Point(154, 28)
        Me.input_FileExtension.Name = "input_FileExtension"
        Me.input_FileExtension.Size = New System.Drawing.Size(69, 20)
        Me.input_FileExtension.TabIndex = 3
        Me.input_FileExtension.Text = My.MySettings.Default.fileEXT
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "File Extension:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(229, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "i.e.  .dll"
        '
        'btn_Search
        '
        Me.btn_Search.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btn_Search.Location = New System.Drawing.Point(678, 28)
        Me.btn_Search.Name = "btn_Search"
        Me.btn_Search.Size = New System.Drawing.Size(75, 19)
        Me.btn_Search.TabIndex = 5
        Me.btn_Search.Text = "Search"
        Me.btn_Search.UseVisualStyleBackColor = True
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_file, Me.col_filepath, Me.col_version})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgv1, 5)
        Me.dgv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv1.Location = New System.Drawing.Point(3, 53)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.Size = New System.Drawing.Size(750, 385)
        Me.dgv1.TabIndex = 6
        '
        'col_file
        '
        Me.col_file.HeaderText = "File Name"
        Me.col_file.Name = "col_file"
        '
        'col_filepath
        '
        Me.col_filepath.HeaderText = "File Path"
        Me.col_filepath.Name = "col_filepath"
        '
        'col_version
        '
        Me.col_version.HeaderText = "File Version"
        Me.col_version.Name = "col_version"
        '
        'input_SearchDirectory
        '
        Me.input_SearchDirectory.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel1.SetColumnSpan(Me.input_SearchDirectory, 4)
        Me.input_SearchDirectory.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "rootPath", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.input_SearchDirectory.Location = New System.Drawing.Point(154, 3)
        Me.input_SearchDirectory.Name = "input_SearchDirectory"
        Me.input_SearchDirectory.Size = New System.Drawing.Size(460, 20)
        Me.input_SearchDirectory.TabIndex = 1
        Me.input_SearchDirectory.Text = My.MySettings.Default.rootPath
        '
        'check_SearchSubDirs
        '
        Me.check_SearchSubDirs.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.check_SearchSubDirs.AutoSize = True
        Me.check_SearchSubDirs.Checked = My.MySettings.Default.recursive
        Me.check_SearchSubDirs.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "recursive", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.check_SearchSubDirs.Location = New System.Drawing.Point(455, 29)
        Me.check_SearchSubDirs.Name = "check_SearchSubDirs"
        Me.check_SearchSubDirs.Size = New System.Drawing.Size(130, 17)
        Me.check_SearchSubDirs.TabIndex = 7
        Me.check_SearchSubDirs.Text = "Search Subdirectories"
        Me.check_SearchSubDirs.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.dgv1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn_Search, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.check_SearchSubDirs, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.input_SearchDirectory, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.input_FileExtension, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(756, 441)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 441)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "FileVersions"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents input_SearchDirectory As System.Windows.Forms.TextBox
    Friend WithEvents input_FileExtension As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Search As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents col_file As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_filepath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_version As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents check_SearchSubDirs As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
