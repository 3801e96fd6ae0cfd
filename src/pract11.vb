Imports System.Data.OleDb
Public Class pract11
    Dim objcon As OleDbConnection
    Dim objcmd As OleDbCommand
    Private Sub pract11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Jet 4.0 provider loads only in 32-bit processes.
        objcon = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Users\COM\Documents\student.mdb")
        ' Throws during load if the database cannot be opened.
        objcon.Open()
    End Sub
End Class
