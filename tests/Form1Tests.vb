' Each test runs Form1 in a fresh working directory, where DataFilename puts Keys.xml.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests drive Form1 through its public methods and its named controls, then compare what the
''' window shows with what KeyManager holds; KeyNumLabel1 holds the one-based position and the
''' count, such as "2 Av 3" for the second of three licences.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' A random name under the temp path gives each test its own folder, because xUnit builds a new
    ''' instance, and so runs this constructor and Dispose, for every test.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly _oldFolder As String = Environment.CurrentDirectory
    ''' <summary>
    ''' Every form a test starts is kept here so Dispose can release it even when an assertion fails
    ''' partway.
    ''' </summary>
    Private ReadOnly _forms As New List(Of Form1)

    Public Sub New()
        Directory.CreateDirectory(_folder)
        Environment.CurrentDirectory = _folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In _forms
            form.Dispose()
        Next
        ' The old directory is restored before the delete, since Windows will not delete a folder
        ' that is still the process's current directory.
        Environment.CurrentDirectory = _oldFolder
        Directory.Delete(_folder, True)
    End Sub

    ' Writes a list of licences named after the given programs, as the window does on close.
    Private Sub WriteKeys(ParamArray programs() As String)
        Dim manager As New KeyManager
        For Each program In programs
            manager.AddKey().ProgramName = program
        Next
        ' The full path points at the same Keys.xml that a started form finds in the current
        ' directory.
        manager.Save(Path.Combine(_folder, "Keys.xml"))
    End Sub

    ' Starts the window as the program does: showing it runs Form1_Load.
    Private Function Start() As Form1
        Dim form As New Form1
        _forms.Add(form)
        ' Show returns at once, unlike ShowDialog, so the test keeps control while the window
        ' stays open.
        form.Show()
        Return form
    End Function

    Private Shared Function Field(form As Form1, name As String) As Control
        ' The Controls indexer finds only direct children by Name and gives Nothing when none
        ' matches.
        Return form.Controls(name)
    End Function

    Private Shared Function Programs(form As Form1) As String()
        ' Reading through KeyManager shows what the list holds rather than what the text boxes
        ' display.
        Return form.KeyManager.Keys.Select(Function(k) k.ProgramName).ToArray()
    End Function

    <Fact>
    Public Sub StartWithoutKeysFileShowsOneBlankLicence()
        Dim form = Start()

        Assert.Equal("1 Av 1", Field(form, "KeyNumLabel1").Text)
        Assert.Single(form.KeyManager.Items)
        Assert.Equal("", Field(form, "ProgramTextBox").Text)
    End Sub

    <Fact>
    Public Sub NextKeepsEditsAndWrapsFromLastToFirst()
        WriteKeys("A", "B", "C")
        Dim form = Start()
        ' Only the text box changes here; the assert after MoveNext shows the edit was written
        ' into Keys(0).
        Field(form, "ProgramTextBox").Text = "A2"

        form.MoveNext()
        Assert.Equal("2 Av 3", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("B", Field(form, "ProgramTextBox").Text)
        Assert.Equal({"A2", "B", "C"}, Programs(form))

        form.MoveNext()
        ' From 2 of 3, one step reaches 3 and the next wraps to 1.
        form.MoveNext()
        Assert.Equal("1 Av 3", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("A2", Field(form, "ProgramTextBox").Text)
    End Sub

    <Fact>
    Public Sub BackKeepsEditsAndWrapsFromFirstToLast()
        WriteKeys("A", "B", "C")
        Dim form = Start()
        Field(form, "ProgramTextBox").Text = "A2"

        form.MovePrevious()
        Assert.Equal("3 Av 3", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("C", Field(form, "ProgramTextBox").Text)
        Assert.Equal({"A2", "B", "C"}, Programs(form))

        form.MovePrevious()
        Assert.Equal("2 Av 3", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("B", Field(form, "ProgramTextBox").Text)
    End Sub

    <Fact>
    Public Sub NewLicenceKeepsEditsAndShowsBlankLicenceAtTheEnd()
        WriteKeys("A", "B")
        Dim form = Start()
        Field(form, "VersionNumTextBox").Text = "1.0"

        ' Two saved licences plus the new one gives "3 Av 3", while the edit made before the call
        ' stays in Keys(0).
        form.AddNewKey()

        Assert.Equal("3 Av 3", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("", Field(form, "VersionNumTextBox").Text)
        Assert.Equal("1.0", form.KeyManager.Keys(0).VersionNumber)
    End Sub

    <Fact>
    Public Sub DeleteRemovesShownLicenceAndNeverLeavesListEmpty()
        WriteKeys("A", "B", "C")
        Dim form = Start()

        form.MoveNext()
        ' MoveNext shows B, so its index is deleted; C moves into that slot and is shown as 2 of
        ' 2.
        form.DeleteKey(form.CurrentKeyindex)
        Assert.Equal({"A", "C"}, Programs(form))
        Assert.Equal("2 Av 2", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("C", Field(form, "ProgramTextBox").Text)

        ' Deleting the last licence shows the new last one.
        form.DeleteKey(form.CurrentKeyindex)
        Assert.Equal("1 Av 1", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("A", Field(form, "ProgramTextBox").Text)

        ' Deleting the only licence leaves one blank licence.
        form.DeleteKey(form.CurrentKeyindex)
        Assert.Equal("1 Av 1", Field(form, "KeyNumLabel1").Text)
        Assert.Equal("", Field(form, "ProgramTextBox").Text)
        ' The blank licence's ProgramName is Nothing, even though the text box shows an empty
        ' string.
        Assert.Null(form.KeyManager.Keys(0).ProgramName)
    End Sub

    <Fact>
    Public Sub SaveWritesTheListWithTheShownLicence()
        WriteKeys("A", "B")
        Dim form = Start()
        Field(form, "ProductKeyTextBox").Text = "XYZ-123"

        ' The click ends in a message box; a timer closes it from inside its modal loop.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' ToArray copies the collection first, because closing a form
                                   ' changes OpenForms during the loop; the tested form is skipped
                                   ' so that it stays open.
                                   For Each open In Application.OpenForms.Cast(Of Form).ToArray()
                                       If open IsNot form Then open.Close()
                                   Next
                               End Sub
        timer.Start()
        CType(Field(form, "SaveButton"), Button).PerformClick()
        ' Disposing stops the timer, so it cannot tick again after the click has returned.
        timer.Dispose()

        ' Read before the window closes, as a start after the program was killed would.
        Dim saved = CType(SerializableData.Load(form.DataFilename, GetType(KeyManager)), KeyManager)
        Assert.Equal({"A", "B"}, saved.Keys.Select(Function(k) k.ProgramName).ToArray())
        Assert.Equal("XYZ-123", saved.Keys(0).ProductKey)
        ' The edit is also kept in memory, not only written to disk.
        Assert.Equal("XYZ-123", form.KeyManager.Keys(0).ProductKey)
    End Sub

    <Fact>
    Public Sub CloseKeepsEditsAndWritesTheListThatTheNextStartShows()
        Dim form = Start()
        Field(form, "ProgramTextBox").Text = "Tegneprogram"
        form.AddNewKey()
        Field(form, "LicenceNumTextBox").Text = "42"

        form.Close()

        ' No Keys.xml.tmp may remain after closing.
        Assert.False(File.Exists(Path.Combine(_folder, "Keys.xml.tmp")))
        Dim again = Start()
        ' Two licences were saved: the edited first one and the added one with licence number 42;
        ' a new start shows the first.
        Assert.Equal("1 Av 2", Field(again, "KeyNumLabel1").Text)
        Assert.Equal("Tegneprogram", Field(again, "ProgramTextBox").Text)
        Assert.Equal("42", again.KeyManager.Keys(1).LicenceNumber)
    End Sub

End Class
