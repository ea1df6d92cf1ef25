''' <summary>
''' Writes file names from the File1 list into the grade columns of a subject table through
''' OleDbConnection1, and can also show or blank those cells. On load the form asks for a table name
''' and keeps it in YearTime, which the batch update and the clear step both splice into their SQL.
''' Each handler builds a command, runs it through an OleDbDataAdapter's Fill, and reports an error
''' only after its work, because On Error Resume Next lets failed steps pass.
''' </summary>
Public Class Form1
    Dim ds As New DataSet
    Dim dv As New DataView
    Dim YearTime As String

    Private Sub SetSql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSql.Click
        '單一科目
        On Error Resume Next
        Dim sql As String
        sql = "SELECT * From [970101] WHERE 科目='數學(自)'"
        Dim da As New OleDb.OleDbDataAdapter(sql, OleDbConnection1)
        ' Emptying the shared DataSet first leaves only this query's rows in table 0, which the
        ' view and the text box bindings then read.
        ds.Clear()
        da.Fill(ds)
        If Err.Number <> 0 Then MsgBox(Err.Description)
        dv = ds.Tables(0).DefaultView

        Acad.DataBindings.Add("Text", dv, "科目")
        ClassE1.DataBindings.Add("Text", dv, "高一")
        ClassE2.DataBindings.Add("Text", dv, "高二")
        ClassE3.DataBindings.Add("Text", dv, "高三")
    End Sub

    Private Sub UpDateSql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDateSql.Click
        On Error Resume Next
        Dim sql As String
        sql = "UPDATE " + "[970101]" + " SET 高三='" + "970101_class3_數學" + "' WHERE 科目='數學(自)'"
        Dim da As New OleDb.OleDbDataAdapter(sql, OleDbConnection1)
        ' Fill serves here only to execute the UPDATE against the fixed table.
        da.Fill(ds)
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub

    Private Sub FileUPdateMdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileUPdateMdb.Click
        '970101_class1_math_s.gif
        On Error Resume Next

        Dim fileName As String
        Dim i As Integer
        Dim column As String
        Dim track As String
        Dim subject As String
        Dim grade As String
        Dim rowKey As String

        ' Each entry is parsed by fixed character positions. For 970101_class1_2_數學.gif, position
        ' 13 gives grade 1 (高一), position 15 gives track 2, and positions 17–18 give 數學, so the
        ' row key becomes 數學(自).
        For i = 0 To File1.Items.Count - 1
            fileName = File1.Items(i)
            grade = Mid(File1.Items(i), 13, 1)
            track = Mid(File1.Items(i), 15, 1)
            subject = Mid(File1.Items(i), 17, 2)
            rowKey = subject
            Select Case grade
                Case 1
                    column = "高一"
                Case 2
                    column = "高二"
                Case 3
                    column = "高三"
                Case Else
                    column = ""
            End Select

            ' Only tracks 1 and 2 add a (社) or (自) suffix. Any other track leaves the
            ' two-character subject as the key unless a line below replaces it.
            Select Case track
                Case 1
                    If subject = "數學" Then rowKey = "數學(社)"
                    If subject = "歷史" Then rowKey = "歷史(社)"
                    If subject = "地理" Then rowKey = "地理(社)"
                    If subject = "生物" Then rowKey = "生物(社)"
                    If subject = "公民" Then rowKey = "公民(社)"
                Case 2
                    If subject = "數學" Then rowKey = "數學(自)"
                    If subject = "歷史" Then rowKey = "歷史(自)"
                    If subject = "地理" Then rowKey = "地理(自)"
                    If subject = "生物" Then rowKey = "生物(自)"
                    If subject = "公民" Then rowKey = "公民(自)"
            End Select
            ' These abbreviations are expanded whatever the track.
            If subject = "應用" Then rowKey = "應用文"
            If subject = "論孟" Then rowKey = "論孟選讀"


            If subject = "英作" Then rowKey = "英文作文"
            If subject = "電腦" Then rowKey = "資訊科技概論"
            If subject = "生涯" Then rowKey = "生涯規劃"
            If subject = "生命" Then rowKey = "生命教育"
            Acad.Text = fileName
            ClassE1.Text = rowKey

            Dim sql As String
            ' The table name is bracketed with any ] doubled. The value and subject go in as
            ' positional ? parameters, matched by the order they are added below.
            sql = "UPDATE [" + Replace(YearTime, "]", "]]") + "] SET " + column + " = ? WHERE 科目= ?"

            Dim da As New OleDb.OleDbDataAdapter(sql, OleDbConnection1)
            da.SelectCommand.Parameters.AddWithValue("@值", fileName)
            da.SelectCommand.Parameters.AddWithValue("@科目", rowKey)
            ' A grade outside 1–3 leaves column empty, so that file gets no UPDATE.
            If column <> "" Then da.Fill(ds)

        Next
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub

    Private Sub ClaerMdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClaerMdb.Click
        '清除欄位
        On Error Resume Next
        Dim sql As String
        ' With no WHERE clause, every row's three grade cells are set to empty strings.
        sql = "UPDATE [" + Replace(YearTime, "]", "]]") + "] SET 高一='',高二='',高三=''"
        Dim da As New OleDb.OleDbDataAdapter(sql, OleDbConnection1)
        da.Fill(ds)
        If Err.Number <> 0 Then MsgBox(Err.Description)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The entered name becomes the table targeted by the file update and clear buttons.
        YearTime = InputBox("請輸入考試別", "考試別", "970101")
    End Sub
End Class
