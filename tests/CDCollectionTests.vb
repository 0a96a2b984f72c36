' Drives the real CDCollection form. Each test runs in its own working directory, since
' cddb.txt is relative; the tests share one class so they never run in parallel.
Public Class CDCollectionTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the directory from
    ''' before the switch to TestDirectory, and Dispose restores it.
    ''' </summary>
    Private ReadOnly OldDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A fresh random folder under the temp path for each test, so no test sees another's cddb.txt.
    ''' </summary>
    Private ReadOnly TestDirectory As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly MainForm As New CDCollection

    Public Sub New()
        Directory.CreateDirectory(TestDirectory)
        Environment.CurrentDirectory = TestDirectory
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is disposed and the old directory restored before the delete, because Windows
        ' will not remove a folder that is still the process's current directory.
        MainForm.Dispose()
        Environment.CurrentDirectory = OldDirectory
        Directory.Delete(TestDirectory, True)
    End Sub

    ' Runs the action while a timer closes every other form that opens, and returns
    ' "caption|text" for each message box and "caption|modal=True or False" for each plain form.
    Private Function Shown(ByVal action As Action, Optional ByVal known As Form = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        ' Tick is raised only while messages are pumped, which happens inside the modal loops the
        ' action starts, such as a message box or Application.Run.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' The open forms are copied with ToList because Close removes
                                    ' a form from Application.OpenForms during the loop.
                                    For Each other As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        ' The caller's own form and hidden forms are neither
                                        ' recorded nor closed.
                                        If other Is known OrElse Not other.Visible Then Continue For
                                        ' A form with a non-public instance field msgbox_text
                                        ' counts as a message box, and that field supplies the
                                        ' text.
                                        Dim field = other.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                        ' For example, a message box gives "JalmeTia Database|You
                                        ' must enter all information", and a plain form gives
                                        ' "|modal=True".
                                        seen.Add(other.Text & "|" & If(field Is Nothing, "modal=" & other.Modal, field.GetValue(other)))
                                        other.Close()
                                    Next
                                End Sub
        closer.Start()
        action()
        closer.Stop()
        closer.Dispose()
        Return seen
    End Function

    Private Function Field(ByVal name As String) As TextBox
        ' Looks up a direct child of the form by its control Name.
        Return CType(MainForm.Controls(name), TextBox)
    End Function

    Private Function Click(ByVal name As String) As List(Of String)
        ' The form is shown so focus and ActiveControl work, and focus starts on the title box so
        ' tests can see it move.
        MainForm.Show()
        Field("TitleTextBox").Focus()
        Return Shown(Sub() CType(MainForm.Controls(name), Button).PerformClick(), MainForm)
    End Function

    Private Function Add(ByVal id As String, ByVal artist As String, ByVal title As String) As List(Of String)
        Field("IDTextBox").Text = id
        Field("ArtistTextBox").Text = artist
        Field("TitleTextBox").Text = title
        Return Click("AddButton")
    End Function

    Private Sub AssertFieldsCleared()
        ' The joined text is empty only if all three boxes are empty.
        Assert.Equal("", Field("IDTextBox").Text & Field("ArtistTextBox").Text & Field("TitleTextBox").Text)
    End Sub

    <Fact>
    Public Sub Start_OpensTheWindowUntilItIsClosed()
        ' The entry point blocks in its message loop until the timer closes the main window, which
        ' is recorded because no known form is passed.
        Dim seen = Shown(Sub() GetType(CDCollection).Assembly.EntryPoint.Invoke(Nothing, Nothing))
        Assert.Equal({"Sam's CD Collection|modal=False"}, seen)
    End Sub

    <Fact>
    Public Sub AddCD_AppendsOneRecordPerCDAndClearsTheFields()
        Dim confirmed = Add("1", "Artist A", "Title A")
        confirmed.AddRange(Add("2", "Artist B", "Title B"))

        ' Each add appends one line with the ID, artist and title joined by five spaces.
        Assert.Equal({"1     Artist A     Title A", "2     Artist B     Title B"}, File.ReadAllLines("cddb.txt"))
        Assert.Equal(Enumerable.Repeat("JalmeTia Database|Your CD has been added to the collection.", 2), confirmed)
        AssertFieldsCleared()
        Assert.Same(Field("IDTextBox"), MainForm.ActiveControl)
    End Sub

    <Fact>
    Public Sub AddCD_WithAnEmptyFieldWritesNothingAndClearsTheFields()
        ' An empty title gives one message and no file is created.
        Assert.Equal({"JalmeTia Database|You must enter all information"}, Add("1", "Artist A", ""))
        Assert.False(File.Exists("cddb.txt"))
        AssertFieldsCleared()
    End Sub

    <Fact>
    Public Sub SearchByID_ShowsEachLineStartingWithTheID()
        ' The search matches by prefix, so ID "1" finds both "1" and "12" but not "2".
        File.WriteAllLines("cddb.txt", {"1     A     X", "12     B     Y", "2     C     Z"})
        Field("IDTextBox").Text = "1"
        Assert.Equal({"Search Result|1     A     X     is part of your collection",
                      "Search Result|12     B     Y     is part of your collection"}, Click("SearchButton"))
        ' After the search, the one-character ID "1" is left selected in the ID box.
        Assert.Equal(1, Field("IDTextBox").SelectionLength)
        Assert.Same(Field("IDTextBox"), MainForm.ActiveControl)

        Field("IDTextBox").Text = "2"
        Assert.Equal({"Search Result|2     C     Z     is part of your collection"}, Click("SearchButton"))
    End Sub

    <Fact>
    Public Sub SearchByID_WithoutTheFileSaysSo()
        Field("IDTextBox").Text = "1"
        Assert.Equal({"JalmeTia Database|The file does not exist."}, Click("SearchButton"))
    End Sub

    <Fact>
    Public Sub ClearScreen_EmptiesTheFields()
        Field("IDTextBox").Text = "1"
        Field("ArtistTextBox").Text = "Artist A"
        Field("TitleTextBox").Text = "Title A"
        ' Clearing the fields shows no dialog.
        Assert.Empty(Click("ClearButton"))
        AssertFieldsCleared()
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        Click("ExitButton")
        ' Closing a non-modal form that has been shown also disposes it.
        Assert.True(MainForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Instructions_OpensOneModalForm()
        MainForm.Show()
        ' The first item of the first menu opens a form with an empty caption.
        Dim seen = Shown(Sub() MainForm.Menu.MenuItems(0).MenuItems(0).PerformClick(), MainForm)
        Assert.Equal({"|modal=True"}, seen)
    End Sub
End Class
