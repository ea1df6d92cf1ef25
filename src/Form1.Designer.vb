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
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.rs = New System.Data.OleDb.OleDbDataAdapter
        Me.ClaerMdb = New System.Windows.Forms.Button
        Me.FileUPdateMdb = New System.Windows.Forms.Button
        Me.UpDateSql = New System.Windows.Forms.Button
        Me.ClassE3 = New System.Windows.Forms.Label
        Me.ClassE2 = New System.Windows.Forms.Label
        Me.ClassE1 = New System.Windows.Forms.Label
        Me.Acad = New System.Windows.Forms.Label
        Me.SetSql = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.SuspendLayout()
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT [970101].*" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM     [970101]"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=exam.mdb"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO `970101` (`代號`, `科目`, `高一`, `高二`, `高三`) VALUES (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("代號", System.Data.OleDb.OleDbType.UnsignedTinyInt, 0, "代號"), New System.Data.OleDb.OleDbParameter("科目", System.Data.OleDb.OleDbType.VarWChar, 0, "科目"), New System.Data.OleDb.OleDbParameter("高一", System.Data.OleDb.OleDbType.VarWChar, 0, "高一"), New System.Data.OleDb.OleDbParameter("高二", System.Data.OleDb.OleDbType.VarWChar, 0, "高二"), New System.Data.OleDb.OleDbParameter("高三", System.Data.OleDb.OleDbType.VarWChar, 0, "高三")})
        '
        'rs
        '
        Me.rs.InsertCommand = Me.OleDbInsertCommand1
        Me.rs.SelectCommand = Me.OleDbSelectCommand1
        Me.rs.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "970101", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("代號", "代號"), New System.Data.Common.DataColumnMapping("科目", "科目"), New System.Data.Common.DataColumnMapping("高一", "高一"), New System.Data.Common.DataColumnMapping("高二", "高二"), New System.Data.Common.DataColumnMapping("高三", "高三")})})
        '
        'ClaerMdb
        '
        Me.ClaerMdb.BackColor = System.Drawing.Color.PeachPuff
        Me.ClaerMdb.Location = New System.Drawing.Point(29, 293)
        Me.ClaerMdb.Name = "ClaerMdb"
        Me.ClaerMdb.Size = New System.Drawing.Size(107, 37)
        Me.ClaerMdb.TabIndex = 32
        Me.ClaerMdb.Text = "清除"
        Me.ClaerMdb.UseVisualStyleBackColor = False
        '
        'FileUPdateMdb
        '
        Me.FileUPdateMdb.BackColor = System.Drawing.Color.PeachPuff
        Me.FileUPdateMdb.Location = New System.Drawing.Point(29, 250)
        Me.FileUPdateMdb.Name = "FileUPdateMdb"
        Me.FileUPdateMdb.Size = New System.Drawing.Size(107, 37)
        Me.FileUPdateMdb.TabIndex = 31
        Me.FileUPdateMdb.Text = "檔名新增"
        Me.FileUPdateMdb.UseVisualStyleBackColor = False
        '
        'UpDateSql
        '
        Me.UpDateSql.Location = New System.Drawing.Point(29, 133)
        Me.UpDateSql.Name = "UpDateSql"
        Me.UpDateSql.Size = New System.Drawing.Size(107, 37)
        Me.UpDateSql.TabIndex = 30
        Me.UpDateSql.Text = "修改"
        Me.UpDateSql.UseVisualStyleBackColor = True
        '
        'ClassE3
        '
        Me.ClassE3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClassE3.Location = New System.Drawing.Point(142, 186)
        Me.ClassE3.Name = "ClassE3"
        Me.ClassE3.Size = New System.Drawing.Size(199, 22)
        Me.ClassE3.TabIndex = 29
        Me.ClassE3.Text = "ClassE3"
        Me.ClassE3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClassE2
        '
        Me.ClassE2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClassE2.Location = New System.Drawing.Point(142, 155)
        Me.ClassE2.Name = "ClassE2"
        Me.ClassE2.Size = New System.Drawing.Size(199, 22)
        Me.ClassE2.TabIndex = 28
        Me.ClassE2.Text = "ClassE2"
        Me.ClassE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClassE1
        '
        Me.ClassE1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClassE1.Location = New System.Drawing.Point(142, 124)
        Me.ClassE1.Name = "ClassE1"
        Me.ClassE1.Size = New System.Drawing.Size(199, 22)
        Me.ClassE1.TabIndex = 27
        Me.ClassE1.Text = "ClassE1"
        Me.ClassE1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Acad
        '
        Me.Acad.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Acad.Location = New System.Drawing.Point(142, 90)
        Me.Acad.Name = "Acad"
        Me.Acad.Size = New System.Drawing.Size(199, 22)
        Me.Acad.TabIndex = 26
        Me.Acad.Text = "Acad"
        Me.Acad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SetSql
        '
        Me.SetSql.Location = New System.Drawing.Point(29, 90)
        Me.SetSql.Name = "SetSql"
        Me.SetSql.Size = New System.Drawing.Size(107, 37)
        Me.SetSql.TabIndex = 25
        Me.SetSql.Text = "設定SQL"
        Me.SetSql.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.Location = New System.Drawing.Point(26, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 45)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Mdb和exe放在同一層目錄"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'File1
        '
        Me.File1.FormattingEnabled = True
        Me.File1.Location = New System.Drawing.Point(152, 236)
        Me.File1.Name = "File1"
        Me.File1.Pattern = "*.*"
        Me.File1.Size = New System.Drawing.Size(176, 94)
        Me.File1.TabIndex = 33
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 376)
        Me.Controls.Add(Me.File1)
        Me.Controls.Add(Me.ClaerMdb)
        Me.Controls.Add(Me.FileUPdateMdb)
        Me.Controls.Add(Me.UpDateSql)
        Me.Controls.Add(Me.ClassE3)
        Me.Controls.Add(Me.ClassE2)
        Me.Controls.Add(Me.ClassE1)
        Me.Controls.Add(Me.Acad)
        Me.Controls.Add(Me.SetSql)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "ExamMdb2008"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents rs As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents ClaerMdb As System.Windows.Forms.Button
    Friend WithEvents FileUPdateMdb As System.Windows.Forms.Button
    Friend WithEvents UpDateSql As System.Windows.Forms.Button
    Friend WithEvents ClassE3 As System.Windows.Forms.Label
    Friend WithEvents ClassE2 As System.Windows.Forms.Label
    Friend WithEvents ClassE1 As System.Windows.Forms.Label
    Friend WithEvents Acad As System.Windows.Forms.Label
    Friend WithEvents SetSql As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox

End Class
