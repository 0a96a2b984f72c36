''' <summary>
''' Keeps a CD list in a plain text file, cddb.txt, found by that relative name only. Add appends
''' one line per CD, Search rereads the whole file and reports each line beginning with the typed
''' ID, and Clear and Exit reset or close the form. The handlers share no state other than the file
''' name, so each one opens and closes the file itself.
''' </summary>
Public Class CDCollection

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        ArtistTextBox.Text = ""
        IDTextBox.Text = ""
        TitleTextBox.Text = ""
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Dim ID As String = IDTextBox.Text
        Dim Artist As String = ArtistTextBox.Text
        Dim Title As String = TitleTextBox.Text

        ' A field holding only spaces still passes this check, and the boxes are cleared below
        ' whether or not the write happens.
        If ID = "" Or Artist = "" Or Title = "" Then
            MessageBox.Show("You must enter all information", "JalmeTia Database", _
             MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim Writer As IO.StreamWriter = IO.File.AppendText("cddb.txt")
            ' For example, ID "7", artist "Abba" and title "Gold" are stored as "7     Abba
            ' Gold".
            Writer.WriteLine(ID & Space(5) & Artist & Space(5) & Title)
            MessageBox.Show("Your CD has been added to the collection.", "JalmeTia Database", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Writer.Close()
        End If
        ArtistTextBox.Text = ""
        IDTextBox.Text = ""
        TitleTextBox.Text = ""
        IDTextBox.Focus()
    End Sub


    Private Sub SearchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchButton.Click
        Dim Line As String
        Dim ID As String

        If IO.File.Exists("cddb.txt") Then
            Dim Reader As IO.StreamReader = IO.File.OpenText("cddb.txt")
            ' Peek gives -1 at the end of the file, so an empty file shows no message at all.
            Do While Reader.Peek <> -1
                Line = Reader.ReadLine()
                ID = IDTextBox.Text
                ' This is a prefix match, so ID "1" also reports a line starting "12", and an
                ' empty ID box matches every line.
                If Line.StartsWith(ID) Then
                    MessageBox.Show(Line & Space(4) & " is part of your collection", "Search Result", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Loop
            Reader.Close()
        Else
            MessageBox.Show("The file does not exist.", "JalmeTia Database", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        IDTextBox.Focus()
        ' Selecting the ID lets the next search be typed straight over it.
        IDTextBox.SelectAll()

    End Sub
    'Procedure that creates a new form and shows it
    Private Sub InstructMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructMenuItem.Click
        Dim InstructForm As New Form

        'using ShowDialog does not allow user to click off form
        InstructForm.ShowDialog()
    End Sub


End Class
