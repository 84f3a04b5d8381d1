''' <summary>
''' Drives the CompareFolders form as a user does: two real folders, the path boxes, the buttons.
''' </summary>
Public Class CompareFoldersTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own form and two fresh
    ''' temporary folders, and Dispose removes them afterwards.
    ''' </summary>
    Private ReadOnly Form As New Global.CompareFolders.CompareFolders()
    ''' <summary>
    ''' Only "a.txt" matches by full name; without extensions "b.txt" also matches "b.doc", while
    ''' "c.doc" and "d.log" have no partner either way.
    ''' </summary>
    Private ReadOnly Folder1 As String = MakeFolder("a.txt", "b.txt", "c.doc")
    Private ReadOnly Folder2 As String = MakeFolder("a.txt", "b.doc", "d.log")

    Private Shared Function MakeFolder(ParamArray Files() As String) As String
        ' A random folder name under the temp path keeps tests from sharing or colliding on
        ' folders.
        Dim Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        For Each FileName In Files
            File.WriteAllText(Path.Combine(Folder, FileName), FileName)
        Next
        Return Folder
    End Function

    Private Function FormControl(ByVal Name As String) As Control
        ' The string indexer finds only direct children of the form, and gives Nothing for a name
        ' it does not find there.
        Return Form.Controls(Name)
    End Function

    Private Function List(ByVal Name As String) As CheckedListBox
        Return DirectCast(FormControl(Name), CheckedListBox)
    End Function

    Private Shared Function Names(ByVal Items As Collections.IEnumerable) As String()
        ' Turns Items or CheckedItems into a string array in list order, so Assert.Equal can
        ' compare it with an array literal.
        Return Items.Cast(Of Object).Select(Function(Item) Item.ToString()).ToArray()
    End Function

    Private Sub CompareBoth()
        ' PerformClick does nothing unless the button can be selected, which needs a visible form,
        ' so the form is shown first.
        Form.Show()
        FormControl("txtF1Path").Text = Folder1
        FormControl("txtF2Path").Text = Folder2
        DirectCast(FormControl("btnCompare"), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        ' Recursive deletes also remove files that tests add or copy into the folders.
        Directory.Delete(Folder1, True)
        Directory.Delete(Folder2, True)
    End Sub

    <Fact>
    Public Sub CompareWithExtensionsChecksMissingFilesAndTurnsOnButtons()
        CompareBoth()

        ' Neither "b.txt" nor "c.doc" has a same-named file in folder 2, so both are checked;
        ' "a.txt" matches and stays unchecked.
        Assert.Equal({"b.txt", "c.doc"}, Names(List("clbF1Contents").CheckedItems))
        Assert.Equal({"b.doc", "d.log"}, Names(List("clbF2Contents").CheckedItems))
        Assert.Equal({"b.txt", "c.doc"}, Names(List("clbF1CHK").CheckedItems))
        For Each Name In {"btnCopyF1Files", "btnDelF1ChkFiles", "btnCopyF2Files", "btnDelF2ChkFiles"}
            Assert.True(FormControl(Name).Enabled, Name)
        Next
    End Sub

    <Fact>
    Public Sub CompareWithoutExtensionsMatchesOnNameAlone()
        Form.Show()
        ' The button toggles the comparison mode, and its caption reports the mode now in force.
        DirectCast(FormControl("btnExtOpt"), Button).PerformClick()
        Assert.Equal("Comparing without file extensions", FormControl("btnExtOpt").Text)
        ' Two files named "c", and "b c" whose full name sorts before "b.doc" but after "b" alone.
        File.WriteAllText(Path.Combine(Folder1, "c.txt"), "c")
        File.WriteAllText(Path.Combine(Folder2, "b c.txt"), "b c")

        CompareBoth()

        ' Names are listed without extensions, so "c.doc" and "c.txt" both appear as "c".
        Assert.Equal({"a", "b", "c", "c"}, Names(List("clbF1Contents").Items))
        Assert.Equal({"c", "c"}, Names(List("clbF1Contents").CheckedItems))
        ' "b" in folder 2 matches "b" in folder 1, so only "b c" and "d" lack a partner.
        Assert.Equal({"b c", "d"}, Names(List("clbF2Contents").CheckedItems))
        ' The hidden checklists keep the full names that copy and delete act on.
        Assert.Equal({"c.doc", "c.txt"}, Names(List("clbF1CHK").CheckedItems))
        Assert.Equal({"b c.txt", "d.log"}, Names(List("clbF2CHK").CheckedItems))
    End Sub

    <Fact>
    Public Sub EditingAPathTurnsOffThatSidesButtons()
        CompareBoth()

        ' Changing the text of the folder 1 path alone must turn the buttons off, with no new
        ' compare.
        FormControl("txtF1Path").Text = Folder1 & "x"

        Assert.False(FormControl("btnCopyF1Files").Enabled)
        Assert.False(FormControl("btnDelF1ChkFiles").Enabled)
        ' Folder 2's copy would target the edited, uncompared folder 1 path.
        Assert.False(FormControl("btnCopyF2Files").Enabled)
        ' Folder 2's delete acts only on folder 2, so it stays on.
        Assert.True(FormControl("btnDelF2ChkFiles").Enabled)
    End Sub

    <Fact>
    Public Sub CopyChkFilesCopiesOnlyCheckedFilesAndReloads()
        CompareBoth()

        ' Copies the two checked folder 1 files, "b.txt" and "c.doc", into folder 2.
        Form.CopyChkFiles(List("clbF1CHK").CheckedItems, Folder1, Folder2)

        ' Ordinal ordering gives a fixed order to compare against: a.txt, b.doc, b.txt, c.doc,
        ' d.log.
        Assert.Equal({"a.txt", "b.doc", "b.txt", "c.doc", "d.log"}, Directory.GetFiles(Folder2).Select(Function(F) Path.GetFileName(F)).OrderBy(Function(F) F, StringComparer.Ordinal))
        Assert.Equal(5, List("clbF2Contents").Items.Count)
        ' The reload leaves no check marks behind.
        Assert.Empty(List("clbF1CHK").CheckedItems)

        ' A file that already exists in the destination stops the copy, but the form comes back.
        CompareBoth()
        ' Folder 2's checked files are "b.doc" then "d.log", so the copy meets an existing "d.log"
        ' in folder 1.
        File.WriteAllText(Path.Combine(Folder1, "d.log"), "d.log")
        Form.CopyChkFiles(List("clbF2CHK").CheckedItems, Folder2, Folder1)

        Assert.True(Form.Enabled)
        Assert.NotEqual("Files have been copied.", DirectCast(FormControl("StatusBar"), StatusStrip).Items("SBInformation").Text)
        ' Five entries: the original three plus the new "d.log" plus "b.doc", copied before the
        ' copy stopped, so the list was reloaded after the failure.
        Assert.Equal(5, List("clbF1Contents").Items.Count)
    End Sub

    <Fact>
    Public Sub DeleteChkFilesDeletesOnlyCheckedFilesAndReloads()
        CompareBoth()
        ' A checked file that is gone by the time of the delete must not stop the reload.
        File.Delete(Path.Combine(Folder2, "d.log"))

        ' Side 2's visible, hidden and check lists are passed so the method can refill them after
        ' deleting.
        Form.DeleteChkFiles(List("clbF2CHK").CheckedItems, Folder2, List("clbF2Contents"), List("clbF2ContentsHIDDEN"), List("clbF2CHK"))

        ' "b.doc" was deleted and "d.log" was already gone, leaving only "a.txt".
        Assert.Equal({"a.txt"}, Directory.GetFiles(Folder2).Select(Function(F) Path.GetFileName(F)))
        Assert.Equal(3, Directory.GetFiles(Folder1).Length)
        Assert.Equal({"a.txt"}, Names(List("clbF2Contents").Items))
    End Sub

    <Fact>
    Public Sub ProgramStartsWithTheCompareFoldersForm()
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' Passing True lets Activator use the generated application class's non-public
        ' constructor.
        Dim App = Activator.CreateInstance(Form.GetType().Assembly.GetType("CompareFolders.My.MyApplication"), True)
        ' OnCreateMainForm is what sets MainForm on startup, so calling it shows which form the
        ' program opens.
        App.GetType().GetMethod("OnCreateMainForm", Flags).Invoke(App, Nothing)

        Using MainForm = App.GetType().GetProperty("MainForm", Flags).GetValue(App)
            Assert.IsType(Of Global.CompareFolders.CompareFolders)(MainForm)
        End Using
        Assert.True(App.SaveMySettingsOnExit)
    End Sub

    <Fact>
    Public Sub MessageAndCreateValidPathRules()
        Assert.Contains("Instructions:", Form.Message("MB:Help"))
        ' Any unknown key yields this fixed error text, not an exception.
        Assert.Equal("ERROR: Info not specified", Form.Message("MB:NoSuchKey"))
        ' A folder already ending in a backslash gets no second one; "C:\Data" gets one added.
        Assert.Equal("C:\a.txt", Form.CreateValidPath("C:\", "a.txt"))
        Assert.Equal("C:\Data\a.txt", Form.CreateValidPath("C:\Data", "a.txt"))
    End Sub

End Class
