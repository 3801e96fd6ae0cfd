Imports System.Data.OleDb
''' <summary>
''' A form that keeps one OLE DB connection to the student table open from load until close, and
''' lets four buttons list, add, change and remove rows through it. Every handler builds its command
''' in the shared objcmd field on that connection. Listing writes each row as a new line across five
''' labels. Insert and update share SaveStudent, while delete asks only for the id.
''' </summary>
Public Class pract11
    Dim objcon As OleDbConnection
    Dim objcmd As OleDbCommand
    Private Sub pract11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Jet 4.0 provider loads only in 32-bit processes.
        objcon = New System.Data.OleDb.OleDbConnection(ConfigurationManager.ConnectionStrings("student").ConnectionString)
        ' Throws during load if the database cannot be opened.
        objcon.Open()
    End Sub

    Private Sub pract11_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Pairs with the Open in Load, so the connection stays open while the form is shown.
        objcon.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim no As Integer = 0
        ' Assigning the headings replaces any earlier listing, so repeated clicks start fresh
        ' instead of appending.
        Label1.Text = "ลำดับ"
        Label2.Text = "รหัส"
        Label3.Text = "ชื่อ"
        Label4.Text = "นามสกุล"
        Label5.Text = "เพศ"
        objcmd = New OleDbCommand("SELECT * FROM student", objcon)
        Dim objread As OleDbDataReader = objcmd.ExecuteReader()
        While objread.Read()
            no = no + 1
            ' Each row adds one line to all five labels, keeping them aligned; after two rows
            ' Label1 reads the heading, then 1, then 2.
            Label1.Text &= vbCrLf & no
            Label2.Text &= vbCrLf & objread("id")
            Label3.Text &= vbCrLf & objread("fname")
            Label4.Text &= vbCrLf & objread("lname")
            Label5.Text &= vbCrLf & objread("sex")
        End While
        ' The reader must be closed before other commands can run on the shared connection.
        objread.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SaveStudent("INSERT INTO student (fname, lname, sex, id) VALUES (?, ?, ?, ?)")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SaveStudent("UPDATE student SET fname = ?, lname = ?, sex = ? WHERE id = ?")
    End Sub

    ' Asks รหัส, then ชื่อ, นามสกุล, เพศ; the SQL takes them in that order with รหัส last.
    Private Sub SaveStudent(ByVal sql As String)
        Dim id As String = InputBox("รหัส")
        ' Cancelling the prompt returns an empty string, so nothing else is asked or run.
        If id = "" Then Exit Sub
        objcmd = New OleDbCommand(sql, objcon)
        ' OLE DB binds ? markers by position, not by name, so these four Adds must follow the
        ' marker order of both statements.
        objcmd.Parameters.AddWithValue("fname", InputBox("ชื่อ"))
        objcmd.Parameters.AddWithValue("lname", InputBox("นามสกุล"))
        objcmd.Parameters.AddWithValue("sex", InputBox("เพศ"))
        objcmd.Parameters.AddWithValue("id", id)
        ' An UPDATE that matches no id changes no rows and raises no error.
        objcmd.ExecuteNonQuery()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim id As String = InputBox("รหัส")
        ' An empty id leaves before any SQL runs.
        If id = "" Then Exit Sub
        objcmd = New OleDbCommand("DELETE FROM student WHERE id = ?", objcon)
        objcmd.Parameters.AddWithValue("id", id)
        objcmd.ExecuteNonQuery()
    End Sub
End Class
