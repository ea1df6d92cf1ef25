Imports System.IO
Imports System.Windows.Forms
Imports Mono.Data.Sqlite
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts Form1 as the program does, in a new folder that holds exam.mdb made from the
' shipped exam.sql and the given files, answers the exam-name prompt and clicks the form's buttons.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly home As String = Environment.CurrentDirectory
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As Form1

    Private Sub Start(ByVal examName As String, ByVal ParamArray files() As String)
        Directory.CreateDirectory(folder)
        Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "exam.sql")))
        For Each name As String In files
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Environment.CurrentDirectory = folder
        form = New Form1
        OnNextWindow(Sub(prompt)
                         prompt.Controls.OfType(Of TextBox)().Single().Text = examName
                         CType(prompt.AcceptButton, Button).PerformClick()
                     End Sub)
        form.Show()
    End Sub

    ' Hands the next window that opens over this test's form, such as the exam-name prompt or a
    ' message box, to answer.
    Private Sub OnNextWindow(ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms
                                       If window IsNot form AndAlso Not form.IsDisposed Then
                                           timer.Dispose()
                                           answer(window)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    Private Sub Click(ByVal button As String)
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    Private Function Shown(ByVal label As String) As String
        Return form.Controls(label).Text
    End Function

    ' Runs a statement on the folder's exam.mdb, values bound to its ? markers in order, and
    ' returns the first column of the first row.
    Private Function Sql(ByVal statement As String, ByVal ParamArray values() As Object) As String
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(folder, "exam.mdb"))
            connection.Open()
            Using command As New SqliteCommand(statement, connection)
                For Each value As Object In values
                    command.Parameters.Add(New SqliteParameter() With {.Value = value})
                Next
                Return Convert.ToString(command.ExecuteScalar())
            End Using
        End Using
    End Function

    ' Every row that has a grade column filled, as 科目:高一,高二,高三 joined by ;.
    Private Function Filled() As String
        Return Sql("SELECT group_concat(科目 || ':' || ifnull(高一, '') || ',' || ifnull(高二, '') || ',' || ifnull(高三, ''), ';') " &
                   "FROM [970101] WHERE ifnull(高一, '') || ifnull(高二, '') || ifnull(高三, '') <> ''")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Dispose()
        Environment.CurrentDirectory = home
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub StartListsTheFilesOfTheFolder()
        Start("970101", "970101_class1_2_數學.gif", "970101_class3_1_歷史.gif")
        Assert.Equal({"970101_class1_2_數學.gif", "970101_class3_1_歷史.gif", "exam.mdb"},
                     CType(form.Controls("File1"), ListBox).Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SetSqlShowsTheMathScienceRow()
        Start("970101")
        Sql("UPDATE [970101] SET 高一 = ?, 高二 = ?, 高三 = ? WHERE 科目 = ?", "a.gif", "b.gif", "c.gif", "數學(自)")
        Click("SetSql")
        Assert.Equal({"數學(自)", "a.gif", "b.gif", "c.gif"}, {Shown("Acad"), Shown("ClassE1"), Shown("ClassE2"), Shown("ClassE3")})
    End Sub

    <Fact>
    Public Sub UpDateSqlWritesTheGrade12MathScienceFile()
        Start("970101")
        Click("UpDateSql")
        Assert.Equal("數學(自):,,970101_class3_數學", Filled())
    End Sub

    <Fact>
    Public Sub FileUPdateMdbFilesEachNameAndShowsTheLastOne()
        Start("970101", "970101_class1_2_數學.gif")
        Click("FileUPdateMdb")
        Assert.Equal("數學(自):970101_class1_2_數學.gif,,", Filled())
        Assert.Equal({"exam.mdb", ""}, {Shown("Acad"), Shown("ClassE1")})
    End Sub

    <Fact>
    Public Sub ClaerMdbEmptiesEveryGradeColumn()
        Start("970101")
        Sql("UPDATE [970101] SET 高一 = ?, 高二 = ?, 高三 = ?", "a.gif", "b.gif", "c.gif")
        Click("ClaerMdb")
        Assert.Equal("", Filled())
    End Sub

    ' Grade digit to column, track 1 and 2 to (社) and (自), a subject renamed to its full name, a
    ' two-character subject kept, and exam.mdb, which doesn't follow the pattern, changing nothing.
    <Fact>
    Public Sub FileUPdateMdbMapsNamesToRowsAndColumns()
        Start("970101", "970101_class2_1_歷史.gif", "970101_class3_2_生物.gif", "970101_class1_0_應用.gif", "970101_class2_0_國文.gif")
        Click("FileUPdateMdb")
        Assert.Equal("國文:,970101_class2_0_國文.gif,;歷史(社):,970101_class2_1_歷史.gif,;" &
                     "生物(自):,,970101_class3_2_生物.gif;應用文:970101_class1_0_應用.gif,,", Filled())
    End Sub

    <Fact>
    Public Sub AnExamWithNoTableChangesNothingAndSaysSo()
        Start("960101", "970101_class1_2_數學.gif")
        Sql("UPDATE [970101] SET 高三 = ? WHERE 科目 = ?", "c.gif", "國文")
        Dim told As New List(Of String)
        For Each button As String In {"FileUPdateMdb", "ClaerMdb"}
            OnNextWindow(Sub(message)
                             told.Add(button)
                             message.Close()
                         End Sub)
            Click(button)
        Next
        Assert.Equal({"FileUPdateMdb", "ClaerMdb"}, told)
        Assert.Equal("國文:,,c.gif", Filled())
    End Sub
End Class
