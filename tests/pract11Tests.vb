''' <summary>
''' xUnit tests that drive the pract11 form end to end on a throwaway SQLite student.mdb. Start
''' builds the database with sqlite3 in a fresh directory and shows the form. Click presses a button
''' while a timer answers each InputBox it opens, and Shown reads the five labels back as one
''' string. Exceptions from the form's handlers arrive through Application.ThreadException into the
''' shared Failure, so a test clears Failure before relying on it.
''' </summary>
Public Class pract11Tests
    Shared Failure As Exception

    Shared Sub New()
        ' Under Mono an exception in Load or a click reaches here, not the caller.
        AddHandler Application.ThreadException, Sub(s, e) Failure = e.Exception
    End Sub

    ' Shows a new pract11 on a student.mdb made from student.sql with these rows.
    Private Shared Function Start(ByVal rows As String) As Form
        ' Each call moves into a new empty directory, so the relative name student.mdb always
        ' refers to this test's own file.
        Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.GetTempFileName() & ".d").FullName)
        Dim schema = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "student.sql")
        ' sqlite3 runs the schema and then the insert. For example, the rows
        ' "('1','Ann','Lee','F')" give INSERT INTO student VALUES ('1','Ann','Lee','F').
        ' WaitForExit makes sure the file exists before the form opens it.
        Process.Start("sqlite3", "student.mdb "".read " & schema & """ ""INSERT INTO student VALUES " & rows & """").WaitForExit()
        Start = New brivefen.pract11()
        Start.Show()
    End Function

    ' Clicks the button, answering its InputBoxes in turn and then with "" (Cancel).
    Private Shared Sub Click(ByVal form As Form, ByVal button As String, ParamArray answers() As String)
        Dim left As New Queue(Of String)(answers)
        ' PerformClick blocks inside the InputBox's modal loop, but the timer still ticks there.
        ' Each tick takes the newest open form other than the main one as the box.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot form)
                                   If box Is Nothing Then Exit Sub
                                   box.Controls.OfType(Of TextBox)().First().Text = If(left.Count > 0, left.Dequeue(), "")
                                   box.AcceptButton.PerformClick()
                               End Sub
        timer.Start()
        CType(form.Controls(button), Button).PerformClick()
        ' Disposing the timer stops later ticks from typing into forms opened by other tests.
        timer.Dispose()
    End Sub

    ' Clicks แสดง and gives the five labels, lines joined by "," and labels by "|".
    Private Shared Function Shown(ByVal form As Form) As String
        CType(form.Controls("Button1"), Button).PerformClick()
        ' Line breaks become commas, so a two-student list gives "ลำดับ,1,2".
        Return String.Join("|", From n In Enumerable.Range(1, 5) Select form.Controls("Label" & n).Text.Replace(vbCrLf, ","))
    End Function

    <Fact>
    Public Sub StartOpensStudentMdbAndFailsWithoutIt()
        Failure = Nothing
        Start("('1','Ann','Lee','F')")
        Assert.Null(Failure)
        ' FailIfMissing makes opening a deleted file throw, and that error arrives in Failure.
        File.Delete("student.mdb")
        Call New brivefen.pract11().Show()
        Assert.NotNull(Failure)
    End Sub

    <Fact>
    Public Sub ShowListsEveryStudentOnce()
        Dim form = Start("('1','Ann','Lee','F'),('2','Bob','Ray','M')")
        ' Shown runs twice but the result must show each student once, so a repeat click has to
        ' replace the list, not append to it.
        Shown(form)
        Assert.Equal("ลำดับ,1,2|รหัส,1,2|ชื่อ,Ann,Bob|นามสกุล,Lee,Ray|เพศ,F,M", Shown(form))
    End Sub

    <Fact>
    Public Sub AddInsertsTheStudent()
        Dim form = Start("('1','Ann','Lee','F')")
        Click(form, "Button2", "2", "Bob", "Ray", "M")
        Assert.Equal("ลำดับ,1,2|รหัส,1,2|ชื่อ,Ann,Bob|นามสกุล,Lee,Ray|เพศ,F,M", Shown(form))
    End Sub

    <Fact>
    Public Sub EditUpdatesThatStudent()
        Dim form = Start("('1','Ann','Lee','F'),('2','Bob','Ray','M')")
        Click(form, "Button3", "1", "Cat", "Kim", "X")
        Assert.Equal("ลำดับ,1,2|รหัส,1,2|ชื่อ,Cat,Bob|นามสกุล,Kim,Ray|เพศ,X,M", Shown(form))
    End Sub

    <Fact>
    Public Sub DeleteRemovesThatStudent()
        Dim form = Start("('1','Ann','Lee','F'),('2','Bob','Ray','M')")
        Click(form, "Button4", "1")
        Assert.Equal("ลำดับ,1|รหัส,2|ชื่อ,Bob|นามสกุล,Ray|เพศ,M", Shown(form))
    End Sub

    <Fact>
    Public Sub EmptyIdChangesNothing()
        Dim form = Start("('1','Ann','Lee','F')")
        For Each button In {"Button2", "Button3", "Button4"}
            ' An empty ID is followed by "" for every later box.
            Click(form, button, "")
        Next
        Assert.Equal("ลำดับ,1|รหัส,1|ชื่อ,Ann|นามสกุล,Lee|เพศ,F", Shown(form))
    End Sub
End Class
