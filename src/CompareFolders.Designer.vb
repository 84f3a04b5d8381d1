<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompareFolders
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

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CompareFolders))
        Me.lblFolderPathsPrompt = New System.Windows.Forms.Label
        Me.txtF1Path = New System.Windows.Forms.TextBox
        Me.txtF2Path = New System.Windows.Forms.TextBox
        Me.lblF1F2 = New System.Windows.Forms.Label
        Me.BrowseFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.btnBrowseF1 = New System.Windows.Forms.Button
        Me.btnBrowseF2 = New System.Windows.Forms.Button
        Me.clbF1Contents = New System.Windows.Forms.CheckedListBox
        Me.clbF2Contents = New System.Windows.Forms.CheckedListBox
        Me.lblF2 = New System.Windows.Forms.Label
        Me.lblF1 = New System.Windows.Forms.Label
        Me.btnExtOpt = New System.Windows.Forms.Button
        Me.btnDelF1ChkFiles = New System.Windows.Forms.Button
        Me.btnDelF2ChkFiles = New System.Windows.Forms.Button
        Me.btnCompare = New System.Windows.Forms.Button
        Me.clbF1ContentsHIDDEN = New System.Windows.Forms.CheckedListBox
        Me.clbF2ContentsHIDDEN = New System.Windows.Forms.CheckedListBox
        Me.clbF1CHK = New System.Windows.Forms.CheckedListBox
        Me.clbF2CHK = New System.Windows.Forms.CheckedListBox
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.SBInformation = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.btnCopyF1Files = New System.Windows.Forms.Button
        Me.btnCopyF2Files = New System.Windows.Forms.Button
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFolderPathsPrompt
        '
        Me.lblFolderPathsPrompt.AutoSize = True
        Me.lblFolderPathsPrompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderPathsPrompt.Location = New System.Drawing.Point(12, 7)
        Me.lblFolderPathsPrompt.Name = "lblFolderPathsPrompt"
        Me.lblFolderPathsPrompt.Size = New System.Drawing.Size(307, 15)
        Me.lblFolderPathsPrompt.TabIndex = 0
        Me.lblFolderPathsPrompt.Text = "Enter the paths of the two folders that will be compared:"
        '
        'txtF1Path
        '
        Me.txtF1Path.Location = New System.Drawing.Point(71, 31)
        Me.txtF1Path.Name = "txtF1Path"
        Me.txtF1Path.Size = New System.Drawing.Size(657, 20)
        Me.txtF1Path.TabIndex = 1
        '
        'txtF2Path
        '
        Me.txtF2Path.Location = New System.Drawing.Point(71, 60)
        Me.txtF2Path.Name = "txtF2Path"
        Me.txtF2Path.Size = New System.Drawing.Size(657, 20)
        Me.txtF2Path.TabIndex = 2
        '
        'lblF1F2
        '
        Me.lblF1F2.AutoSize = True
        Me.lblF1F2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1F2.Location = New System.Drawing.Point(5, 30)
        Me.lblF1F2.Name = "lblF1F2"
        Me.lblF1F2.Size = New System.Drawing.Size(69, 45)
        Me.lblF1F2.TabIndex = 3
        Me.lblF1F2.Text = "Folder one:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Folder two:"
        '
        'BrowseFolder
        '
        Me.BrowseFolder.Description = "Select the first folder to be compared"
        Me.BrowseFolder.ShowNewFolderButton = False
        '
        'btnBrowseF1
        '
        Me.btnBrowseF1.Location = New System.Drawing.Point(734, 30)
        Me.btnBrowseF1.Name = "btnBrowseF1"
        Me.btnBrowseF1.Size = New System.Drawing.Size(86, 20)
        Me.btnBrowseF1.TabIndex = 4
        Me.btnBrowseF1.Text = "Browse..."
        Me.btnBrowseF1.UseVisualStyleBackColor = True
        '
        'btnBrowseF2
        '
        Me.btnBrowseF2.Location = New System.Drawing.Point(734, 59)
        Me.btnBrowseF2.Name = "btnBrowseF2"
        Me.btnBrowseF2.Size = New System.Drawing.Size(86, 20)
        Me.btnBrowseF2.TabIndex = 5
        Me.btnBrowseF2.Text = "Browse..."
        Me.btnBrowseF2.UseVisualStyleBackColor = True
        '
        'clbF1Contents
        '
        Me.clbF1Contents.FormattingEnabled = True
        Me.clbF1Contents.HorizontalScrollbar = True
        Me.clbF1Contents.Location = New System.Drawing.Point(12, 115)
        Me.clbF1Contents.Name = "clbF1Contents"
        Me.clbF1Contents.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.clbF1Contents.Size = New System.Drawing.Size(401, 484)
        Me.clbF1Contents.Sorted = True
        Me.clbF1Contents.TabIndex = 7
        '
        'clbF2Contents
        '
        Me.clbF2Contents.FormattingEnabled = True
        Me.clbF2Contents.HorizontalScrollbar = True
        Me.clbF2Contents.Location = New System.Drawing.Point(419, 115)
        Me.clbF2Contents.Name = "clbF2Contents"
        Me.clbF2Contents.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.clbF2Contents.Size = New System.Drawing.Size(401, 484)
        Me.clbF2Contents.Sorted = True
        Me.clbF2Contents.TabIndex = 8
        '
        'lblF2
        '
        Me.lblF2.AutoSize = True
        Me.lblF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF2.Location = New System.Drawing.Point(416, 96)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.Size = New System.Drawing.Size(65, 16)
        Me.lblF2.TabIndex = 12
        Me.lblF2.Text = "Folder 2"
        '
        'lblF1
        '
        Me.lblF1.AutoSize = True
        Me.lblF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF1.Location = New System.Drawing.Point(9, 96)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.Size = New System.Drawing.Size(65, 16)
        Me.lblF1.TabIndex = 13
        Me.lblF1.Text = "Folder 1"
        '
        'btnExtOpt
        '
        Me.btnExtOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExtOpt.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnExtOpt.Location = New System.Drawing.Point(589, 3)
        Me.btnExtOpt.Name = "btnExtOpt"
        Me.btnExtOpt.Size = New System.Drawing.Size(231, 22)
        Me.btnExtOpt.TabIndex = 15
        Me.btnExtOpt.Text = "Comparing with file extensions"
        Me.btnExtOpt.UseVisualStyleBackColor = False
        '
        'btnDelF1ChkFiles
        '
        Me.btnDelF1ChkFiles.Enabled = False
        Me.btnDelF1ChkFiles.ForeColor = System.Drawing.Color.Red
        Me.btnDelF1ChkFiles.Location = New System.Drawing.Point(12, 634)
        Me.btnDelF1ChkFiles.Name = "btnDelF1ChkFiles"
        Me.btnDelF1ChkFiles.Size = New System.Drawing.Size(117, 23)
        Me.btnDelF1ChkFiles.TabIndex = 17
        Me.btnDelF1ChkFiles.Text = "Delete Checked Files"
        Me.btnDelF1ChkFiles.UseVisualStyleBackColor = True
        '
        'btnDelF2ChkFiles
        '
        Me.btnDelF2ChkFiles.Enabled = False
        Me.btnDelF2ChkFiles.ForeColor = System.Drawing.Color.Red
        Me.btnDelF2ChkFiles.Location = New System.Drawing.Point(703, 634)
        Me.btnDelF2ChkFiles.Name = "btnDelF2ChkFiles"
        Me.btnDelF2ChkFiles.Size = New System.Drawing.Size(117, 23)
        Me.btnDelF2ChkFiles.TabIndex = 18
        Me.btnDelF2ChkFiles.Text = "Delete Checked Files"
        Me.btnDelF2ChkFiles.UseVisualStyleBackColor = True
        '
        'btnCompare
        '
        Me.btnCompare.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompare.Location = New System.Drawing.Point(364, 605)
        Me.btnCompare.Name = "btnCompare"
        Me.btnCompare.Size = New System.Drawing.Size(105, 48)
        Me.btnCompare.TabIndex = 19
        Me.btnCompare.Text = "Compare"
        Me.btnCompare.UseVisualStyleBackColor = True
        '
        'clbF1ContentsHIDDEN
        '
        Me.clbF1ContentsHIDDEN.FormattingEnabled = True
        Me.clbF1ContentsHIDDEN.HorizontalScrollbar = True
        Me.clbF1ContentsHIDDEN.Location = New System.Drawing.Point(12, 115)
        Me.clbF1ContentsHIDDEN.Name = "clbF1ContentsHIDDEN"
        Me.clbF1ContentsHIDDEN.Size = New System.Drawing.Size(401, 484)
        Me.clbF1ContentsHIDDEN.Sorted = True
        Me.clbF1ContentsHIDDEN.TabIndex = 20
        Me.clbF1ContentsHIDDEN.Visible = False
        '
        'clbF2ContentsHIDDEN
        '
        Me.clbF2ContentsHIDDEN.FormattingEnabled = True
        Me.clbF2ContentsHIDDEN.HorizontalScrollbar = True
        Me.clbF2ContentsHIDDEN.Location = New System.Drawing.Point(419, 115)
        Me.clbF2ContentsHIDDEN.Name = "clbF2ContentsHIDDEN"
        Me.clbF2ContentsHIDDEN.Size = New System.Drawing.Size(401, 484)
        Me.clbF2ContentsHIDDEN.Sorted = True
        Me.clbF2ContentsHIDDEN.TabIndex = 21
        Me.clbF2ContentsHIDDEN.Visible = False
        '
        'clbF1CHK
        '
        Me.clbF1CHK.FormattingEnabled = True
        Me.clbF1CHK.HorizontalScrollbar = True
        Me.clbF1CHK.Location = New System.Drawing.Point(12, 115)
        Me.clbF1CHK.Name = "clbF1CHK"
        Me.clbF1CHK.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.clbF1CHK.Size = New System.Drawing.Size(401, 484)
        Me.clbF1CHK.Sorted = True
        Me.clbF1CHK.TabIndex = 24
        Me.clbF1CHK.Visible = False
        '
        'clbF2CHK
        '
        Me.clbF2CHK.FormattingEnabled = True
        Me.clbF2CHK.HorizontalScrollbar = True
        Me.clbF2CHK.Location = New System.Drawing.Point(419, 115)
        Me.clbF2CHK.Name = "clbF2CHK"
        Me.clbF2CHK.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.clbF2CHK.Size = New System.Drawing.Size(401, 484)
        Me.clbF2CHK.Sorted = True
        Me.clbF2CHK.TabIndex = 25
        Me.clbF2CHK.Visible = False
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SBInformation, Me.ToolStripStatusLabel1})
        Me.StatusBar.Location = New System.Drawing.Point(0, 660)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(832, 22)
        Me.StatusBar.SizingGrip = False
        Me.StatusBar.TabIndex = 26
        '
        'SBInformation
        '
        Me.SBInformation.Name = "SBInformation"
        Me.SBInformation.Size = New System.Drawing.Size(747, 17)
        Me.SBInformation.Spring = True
        Me.SBInformation.Text = "Enter two paths or click the '...' button to browse for a folder. Then click the '" & _
            "Get Files' button."
        Me.SBInformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(70, 17)
        Me.ToolStripStatusLabel1.Text = "(F1 For Help)"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCopyF1Files
        '
        Me.btnCopyF1Files.Enabled = False
        Me.btnCopyF1Files.Location = New System.Drawing.Point(12, 605)
        Me.btnCopyF1Files.Name = "btnCopyF1Files"
        Me.btnCopyF1Files.Size = New System.Drawing.Size(117, 23)
        Me.btnCopyF1Files.TabIndex = 27
        Me.btnCopyF1Files.Text = "Copy Checked Files"
        Me.btnCopyF1Files.UseVisualStyleBackColor = True
        '
        'btnCopyF2Files
        '
        Me.btnCopyF2Files.Enabled = False
        Me.btnCopyF2Files.Location = New System.Drawing.Point(703, 605)
        Me.btnCopyF2Files.Name = "btnCopyF2Files"
        Me.btnCopyF2Files.Size = New System.Drawing.Size(117, 23)
        Me.btnCopyF2Files.TabIndex = 28
        Me.btnCopyF2Files.Text = "Copy Checked Files"
        Me.btnCopyF2Files.UseVisualStyleBackColor = True
        '
        'CompareFolders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 682)
        Me.Controls.Add(Me.btnCopyF2Files)
        Me.Controls.Add(Me.btnCopyF1Files)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.btnCompare)
        Me.Controls.Add(Me.btnDelF2ChkFiles)
        Me.Controls.Add(Me.btnDelF1ChkFiles)
        Me.Controls.Add(Me.btnExtOpt)
        Me.Controls.Add(Me.lblF1)
        Me.Controls.Add(Me.lblF2)
        Me.Controls.Add(Me.clbF2Contents)
        Me.Controls.Add(Me.clbF1Contents)
        Me.Controls.Add(Me.btnBrowseF2)
        Me.Controls.Add(Me.btnBrowseF1)
        Me.Controls.Add(Me.txtF2Path)
        Me.Controls.Add(Me.txtF1Path)
        Me.Controls.Add(Me.lblFolderPathsPrompt)
        Me.Controls.Add(Me.clbF1ContentsHIDDEN)
        Me.Controls.Add(Me.clbF2ContentsHIDDEN)
        Me.Controls.Add(Me.lblF1F2)
        Me.Controls.Add(Me.clbF1CHK)
        Me.Controls.Add(Me.clbF2CHK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "CompareFolders"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Compare Folders"
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFolderPathsPrompt As System.Windows.Forms.Label
    Friend WithEvents txtF1Path As System.Windows.Forms.TextBox
    Friend WithEvents txtF2Path As System.Windows.Forms.TextBox
    Friend WithEvents lblF1F2 As System.Windows.Forms.Label
    Friend WithEvents BrowseFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowseF1 As System.Windows.Forms.Button
    Friend WithEvents btnBrowseF2 As System.Windows.Forms.Button
    Friend WithEvents clbF1Contents As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbF2Contents As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblF2 As System.Windows.Forms.Label
    Friend WithEvents lblF1 As System.Windows.Forms.Label
    Friend WithEvents btnExtOpt As System.Windows.Forms.Button
    Friend WithEvents btnDelF1ChkFiles As System.Windows.Forms.Button
    Friend WithEvents btnDelF2ChkFiles As System.Windows.Forms.Button
    Friend WithEvents btnCompare As System.Windows.Forms.Button
    Friend WithEvents clbF1ContentsHIDDEN As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbF2ContentsHIDDEN As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbF1CHK As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbF2CHK As System.Windows.Forms.CheckedListBox
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents SBInformation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCopyF1Files As System.Windows.Forms.Button
    Friend WithEvents btnCopyF2Files As System.Windows.Forms.Button
End Class
