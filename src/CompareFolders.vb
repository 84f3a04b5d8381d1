Imports System.IO
''' <summary>
''' Management of standard components of the form
''' Variables declared here are used commonly within the program
''' </summary>
''' <remarks></remarks>
Public Class CompareFolders
    'Internal variables
    Dim F1Path As String
    Dim F2Path As String
    ''' <summary>
    ''' True matches the designer's starting button text "Comparing with file extensions".
    ''' </summary>
    Dim WithExt As Boolean = True

#Region "Program Management"
    ''' <summary>
    ''' All functions required to run a typical Windows form
    ''' </summary>
    ''' <remarks>This includes initialization, closure, resizing, etc.</remarks>
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Any initializations add here.

    End Sub
#End Region
#End Region

#Region "Internal Subroutines"
    ''' <summary>
    ''' Subroutines used internally by the program to capture button clicks and such
    ''' </summary>
    ''' <remarks>Order of subs: General button clicks, Textbox handling and such, List box handling</remarks>
#Region "General Button Clicks"
    Private Sub CompareFolders_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'Shows the help dialog
        Dim Help = Message("MB:Help")

        ' KeyPreview is set on the form, so F1 reaches this handler even when a child control has
        ' focus.
        If e.KeyCode = Keys.F1 Then
            MessageBox.Show(Help, "Help", MessageBoxButtons.OK)
        End If

    End Sub

#End Region

#Region "Text Change and Browse Handling"
    Private Sub txtFPaths_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtF1Path.TextChanged, txtF2Path.TextChanged
        If sender Is txtF1Path Then
            btnDelF1ChkFiles.Enabled = False
            btnCopyF1Files.Enabled = False
            btnCopyF2Files.Enabled = False
            ' Clearing the path and disabling this folder's buttons, and the other folder's copy
            ' button that targets it, means copy and delete only run against paths that were
            ' actually compared.
            F1Path = ""
        ElseIf sender Is txtF2Path Then
            btnDelF2ChkFiles.Enabled = False
            btnCopyF2Files.Enabled = False
            btnCopyF1Files.Enabled = False
            F2Path = ""
        End If
        'Puts generic text in message bar when text is changed
        SBInformation.Text = Message("SB:TextChanged")

    End Sub

    Private Sub btnBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseF1.Click, btnBrowseF2.Click
        If BrowseFolder.ShowDialog() <> DialogResult.OK Then Exit Sub
        'Checks the clicked button and fills the proper textbox
        If sender Is btnBrowseF1 Then
            ' Setting Text raises TextChanged, which disables this folder's buttons until the next
            ' compare.
            txtF1Path.Text = BrowseFolder.SelectedPath
        ElseIf sender Is btnBrowseF2 Then
            txtF2Path.Text = BrowseFolder.SelectedPath
        End If

    End Sub

#End Region

#Region "Main Button Handling"
    'Changes extension option
    Private Sub btnExtOpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtOpt.Click
        'If extensions are used
        If Not WithExt Then
            ' Only the flag and button change here; the lists keep their old names until Compare
            ' reloads them.
            WithExt = True
            btnExtOpt.Text = "Comparing with file extensions"
            btnExtOpt.ForeColor = System.Drawing.Color.ForestGreen
            SBInformation.Text = Message("SB:btnExtOpt")
            'If extensions are not used
        ElseIf WithExt Then
            WithExt = False
            btnExtOpt.Text = "Comparing without file extensions"
            btnExtOpt.ForeColor = System.Drawing.Color.Blue
            SBInformation.Text = Message("SB:btnExtOpt")
        End If

    End Sub

    'This subroutine handles the coordination of the main functions of the program when the compare button is pressed
    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click
        'Preserves original information
        Dim F1Items = clbF1Contents.Items
        ' Items returns each box's own collection rather than a copy, so after the GetFiles calls
        ' below these hold the newly loaded names, not the previous ones.
        Dim F2Items = clbF2Contents.Items
        Dim F1ItemsHIDDEN = clbF1ContentsHIDDEN.Items
        Dim F2ItemsHIDDEN = clbF2ContentsHIDDEN.Items

        'Sets the current file paths for button press validation
        F1Path = txtF1Path.Text
        ' These paths stay fixed for copy and delete until a text box changes.
        F2Path = txtF2Path.Text

        'The main function(s)
        GetFiles(F1Path, clbF1Contents, clbF1ContentsHIDDEN, clbF1CHK, "Folder 1")
        GetFiles(F2Path, clbF2Contents, clbF2ContentsHIDDEN, clbF2CHK, "Folder 2")
        ' Both folders must be loaded before either Compare runs, because each Compare searches
        ' the other folder's hidden list.
        Compare(F1Items, F1ItemsHIDDEN, clbF1Contents, clbF2ContentsHIDDEN, clbF1CHK)
        Compare(F2Items, F2ItemsHIDDEN, clbF2Contents, clbF1ContentsHIDDEN, clbF2CHK)

        SBInformation.Text = Message("SB:CompareSub")

        ' The buttons are turned on only when there is something to act on and the other folder
        ' exists.
        If clbF1Contents.CheckedItems.Count <> 0 And My.Computer.FileSystem.DirectoryExists(F2Path) Then
            btnDelF1ChkFiles.Enabled = True
            btnCopyF1Files.Enabled = True
        End If
        If clbF2Contents.CheckedItems.Count <> 0 And My.Computer.FileSystem.DirectoryExists(F1Path) Then
            btnDelF2ChkFiles.Enabled = True
            btnCopyF2Files.Enabled = True
        End If

    End Sub

    'This handles the deleting of the files when the delete button is clicked
    Private Sub btnDelChkFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelF1ChkFiles.Click, btnDelF2ChkFiles.Click
        Dim DBval As DialogResult

        'for dialog check
        Dim DeleteFilesMsg = Message("MB:btnDeleteFiles")
        'File path variables
        Dim F1ChkItems = clbF1CHK.CheckedItems
        Dim F2ChkItems = clbF2CHK.CheckedItems

        'File deleting message box
        DBval = MessageBox.Show(DeleteFilesMsg, "File Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Hand)
        ' Choosing No leaves everything unchanged.
        Select Case DBval
            Case DialogResult.No
            Case DialogResult.Yes
                If sender Is btnDelF1ChkFiles Then
                    ' The checked items come from clbF1CHK, which holds full names, so this still
                    ' deletes the right files when comparing without extensions.
                    DeleteChkFiles(F1ChkItems, F1Path, clbF1Contents, clbF1ContentsHIDDEN, clbF1CHK)
                ElseIf sender Is btnDelF2ChkFiles Then
                    DeleteChkFiles(F2ChkItems, F2Path, clbF2Contents, clbF2ContentsHIDDEN, clbF2CHK)
                End If
        End Select

    End Sub

    Private Sub btnCopyFFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyF1Files.Click, btnCopyF2Files.Click
        Dim DBval As DialogResult

        'for dialog check
        Dim CopyFilesMsg = Message("MB:btnCopyFiles")

        'File path variables
        Dim F1ChkItems = clbF1CHK.CheckedItems
        Dim F2ChkItems = clbF2CHK.CheckedItems

        DBval = MessageBox.Show(CopyFilesMsg, "File Copy", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case DBval
            Case DialogResult.No
            Case DialogResult.Yes
                If sender Is btnCopyF1Files Then
                    CopyChkFiles(F1ChkItems, F1Path, F2Path)
                ElseIf sender Is btnCopyF2Files Then
                    CopyChkFiles(F2ChkItems, F2Path, F1Path)
                End If
        End Select

    End Sub

#End Region

#End Region

#Region "Cross Program References"

    ''' <summary>
    ''' Subroutines called by anything
    ''' </summary>
    ''' <remarks>A combination of methods and functions. They all serve as referenced methods by code that is called internally.</remarks>
    Public Sub GetFiles(ByVal FPath As String, ByRef clb As CheckedListBox, ByRef clbHIDDEN As CheckedListBox, ByRef clbCHK As CheckedListBox, ByVal Folder As String)
        ' In both modes clbCHK gets full file names, so delete and copy use the real names.

        'Clears checked list boxes and the hidden extension list boxes
        clb.Items.Clear()
        clbHIDDEN.Items.Clear()
        clbCHK.Items.Clear()

        'Ensures the path is valid
        If Not My.Computer.FileSystem.DirectoryExists(FPath) Then
            ' The lists were cleared first, so this folder stays empty and every file of the other
            ' folder ends up checked as missing, though btnCompare_Click leaves its buttons off.
            MessageBox.Show("You must enter a valid path for " & Folder & "!", Folder)
            Exit Sub
        End If

        'Directory Search
        For Each FileFound As String In My.Computer.FileSystem.GetFiles(FPath, FileIO.SearchOption.SearchTopLevelOnly)
            'Tests to see if file extensions are required
            If Not WithExt Then
                'Gets the filename without the extention
                clb.Items.Add(Path.GetFileNameWithoutExtension(FileFound))
                'Adds filenames into the hidden list box
                clbHIDDEN.Items.Add(Path.GetFileNameWithoutExtension(FileFound))
                'Adds filenames into the starting checklist
                clbCHK.Items.Add(Path.GetFileName(FileFound))
            ElseIf WithExt Then
                'Gets the filename with the extension
                clb.Items.Add(Path.GetFileName(FileFound))
                'Adds filenames into the hidden list box
                clbHIDDEN.Items.Add(Path.GetFileName(FileFound))
                'Adds filenames into the starting checklist
                clbCHK.Items.Add(Path.GetFileName(FileFound))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Compares the F1ItemsHIDDEN with the F2ItemsHIDDEN checkedlistbox
    ''' </summary>
    ''' <param name="FItems">Folder to be compared against</param>
    ''' <param name="FItemsHIDDEN">Contains the original unaltered items (including extensions)</param>
    ''' <param name="clb">Folder listbox to be checked</param>
    ''' <param name="clbHIDDEN">Contains the unaltered items (including extensions)</param>
    ''' <param name="clbCHK">ChkListBox to check items</param>
    ''' <remarks>Used in btnCompare to compare both lists to see if any items are checked having sent variables from  GetFiles</remarks>
    Public Sub Compare(ByVal FItems As CheckedListBox.ObjectCollection, ByVal FItemsHIDDEN As CheckedListBox.ObjectCollection, ByRef clb As CheckedListBox, ByRef clbHIDDEN As CheckedListBox, ByRef clbCHK As CheckedListBox)
        'Holds the temp index position and the found string
        Dim intPosition = 0
        Dim FoundString As String

        'For each object in the given collection
        For Each Item As Object In FItemsHIDDEN
            ' FindStringExact ignores case, so "Readme.txt" in one folder matches "README.TXT" in
            ' the other and is not checked.
            FoundString = Item.ToString()

            'If item cannot be found, check the item box
            If clbHIDDEN.FindStringExact(FoundString) = ListBox.NoMatches Then
                ' The index from the hidden list is applied to the visible box, which holds the
                ' same names in the same sorted order (Sorted is set on each in the designer).
                clb.SetItemChecked(intPosition, True)
                'If search is sucessful set to false
            Else
                clb.SetItemChecked(intPosition, False)
            End If
            'Counts each item, so a repeated name keeps its own position
            intPosition += 1

        Next

        ' The checklist holds full names, which can sort apart from the names without extensions,
        ' so each of its items is looked up by its own name.
        For intPosition = 0 To clbCHK.Items.Count - 1
            FoundString = clbCHK.Items(intPosition).ToString()
            If Not WithExt Then FoundString = Path.GetFileNameWithoutExtension(FoundString)
            clbCHK.SetItemChecked(intPosition, clbHIDDEN.FindStringExact(FoundString) = ListBox.NoMatches)
        Next

    End Sub

    Public Sub DeleteChkFiles(ByVal FChkItems As CheckedListBox.CheckedItemCollection, ByVal FPath As String, ByRef clb As CheckedListBox, ByRef clbHIDDEN As CheckedListBox, ByRef clbCHK As CheckedListBox)
        Dim StringHolder As String
        Dim ValidPath As String

        'Sends each file to the recycle bin
        Try
            For Each CheckedItem As Object In FChkItems
                StringHolder = CheckedItem.ToString()
                ValidPath = CreateValidPath(FPath, StringHolder)
                ' Files go to the recycle bin, and a dialog appears only if an error occurs. An
                ' error or a cancel stops the deleting, and the status bar shows why.
                My.Computer.FileSystem.DeleteFile(ValidPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
            Next
        Catch ex As Exception
            SBInformation.Text = ex.Message
        End Try

        'Recreates the lists
        GetFiles(F1Path, clbF1Contents, clbF1ContentsHIDDEN, clbF1CHK, "Folder 1")
        ' The reload comes after the loop: GetFiles clears clbCHK, which would also empty the live
        ' FChkItems collection. Reloading leaves nothing checked until Compare is pressed again.
        GetFiles(F2Path, clbF2Contents, clbF2ContentsHIDDEN, clbF2CHK, "Folder 2")

    End Sub

    Public Sub CopyChkFiles(ByVal FChkItems As CheckedListBox.CheckedItemCollection, ByVal FOrigPath As String, ByVal FDestinationPath As String)
        Dim StringHolder As String
        Dim OrigPath As String
        Dim DestinationPath As String

        ' The whole form is disabled so no other button can change the lists or paths while files
        ' are copied.
        Me.Enabled = False
        SBInformation.Text = Message("SB:CopyChkFiles Start")

        'Copies each file to the other folder
        Try
            For Each CheckedItem As Object In FChkItems
                StringHolder = CheckedItem.ToString()
                OrigPath = CreateValidPath(FOrigPath, StringHolder)
                DestinationPath = CreateValidPath(FDestinationPath, StringHolder)
                ' Overwrite is False, so a file that now exists in the destination stops the copy
                ' instead of being replaced, and the status bar shows why.
                My.Computer.FileSystem.CopyFile(OrigPath, DestinationPath, False)
            Next
            SBInformation.Text = Message("SB:CopyChkFiles End")
        Catch ex As Exception
            SBInformation.Text = ex.Message
        End Try

        Me.Enabled = True

        'Recreates the lists
        GetFiles(F1Path, clbF1Contents, clbF1ContentsHIDDEN, clbF1CHK, "Folder 1")
        ' Same order rule as in DeleteChkFiles: the reload must follow the loop, because it clears
        ' the checklist that FChkItems reads from.
        GetFiles(F2Path, clbF2Contents, clbF2ContentsHIDDEN, clbF2CHK, "Folder 2")

    End Sub

    ''' <summary>
    ''' Joins a folder and a file name. "C:\" plus "a.txt" gives "C:\a.txt", and "C:\Data" plus
    ''' "a.txt" gives "C:\Data\a.txt".
    ''' </summary>
    Public Function CreateValidPath(ByVal FolderPath As String, ByVal Item As String) As String
        'This function was created in the event that the user wants to check the root of a drive.
        'If copying files in the root of a directory, some folder does not end with a slash and is in #:\ format. This create string will determine whether a slash
        'will be required.

        If FolderPath Like "?:\" Then
            ' "?:\" matches only a three-character drive root, which already ends with a
            ' backslash.
            CreateValidPath = FolderPath & Item
        Else
            CreateValidPath = FolderPath & "\" & Item
        End If

    End Function

    Public Function Message(ByVal Requester As String) As String
        Select Case Requester
            'Program information
            Case Is = "MB:Help"
                Message = "This program's purpose is to enable the user to have a way to compare the" & vbNewLine & _
                "contents of two folders against each other and to return the results in a" & vbNewLine & _
                "way that shows which files are missing from the other folder. When comparing" & vbNewLine & _
                "the files, you have the option to either compare with or without file extensions." & vbNewLine & _
                "After comparing, you can also choose to delete checked files." & vbNewLine & vbNewLine & _
                "Instructions:" & vbNewLine & _
                "1. Enter the paths of both folders into the two boxes" & vbNewLine & _
                "2. If you want to compare without extensions, click the top right button" & vbNewLine & _
                "3. Click the ""Compare"" button to get the files, then compare the files" & vbNewLine & _
                "     and check the ones that don't exist in the other folder" & vbNewLine & _
                "4. To delete the checked files, click the delete button" & vbNewLine & vbNewLine & _
                "Note: If you change one of the paths or change the extension option, redo step 3." & vbNewLine & vbNewLine & _
                "Program made by: Fenravex Teldatec - 2011" & vbNewLine & _
                "Fun Fact: This program is under 300 lines of code!"

            'Status Bar messages
            Case Is = "SB:TextChanged"
                Message = "Enter two paths or click the 'Browse' button to browse for a folder. Then click the 'Compare' button."
            Case Is = "SB:btnExtOpt"
                Message = "Extension option changed, please click the compare button."
            Case Is = "SB:CompareSub"
                Message = "Comparison finished. Files that are checked do not exist in the other folder."
            Case Is = "MB:btnDeleteFiles"
                Message = "This will delete any checked files from the hard drive," & vbNewLine & _
                    "are you sure you want to do this?" & vbNewLine & _
                    "(The files will be sent to the recycling bin)"
            Case Is = "MB:btnCopyFiles"
                Message = "This will copy the checked files to the other directory," & vbNewLine & _
                    "are you sure you want to do this?"
            Case Is = "SB:CopyChkFiles Start"
                Message = "File copy in progress, please wait."
            Case Is = "SB:CopyChkFiles End"
                Message = "Files have been copied."
            ' An unknown key returns this text instead of failing, so a mistyped key shows up on
            ' screen.
            Case Else
                Message = "ERROR: Info not specified"
        End Select
    End Function
#End Region

End Class
