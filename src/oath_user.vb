Imports System.Data.OleDb

Public Class oath_user

    ''' <summary>
    ''' Each call opens and disposes its own connection; values bind by position to the ? markers,
    ''' so the "p" &amp; i names are only labels. The result is the first column of the first row.
    ''' </summary>
    Private Shared Function run(ByVal sql As String, ByVal ParamArray values() As String) As Object
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|user.mdb")
            Dim cmd As New OleDbCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' 用户名已被注册时为 True
    Public Shared Function checkerUserName(ByVal username As String) As Boolean
        ' Comparing the Object result with 0 relies on late binding, so this needs Option Strict
        ' Off.
        Return run("SELECT COUNT(*) FROM users WHERE username = ?", username) > 0
    End Function

    ' 注册码存在且还没人用过时为 True
    Public Shared Function checkCode(ByVal reg_code As String) As Boolean
        ' A code passes only if it is listed in reg_codes and no users row holds it; for example,
        ' a code already stored on a user fails.
        Return run("SELECT COUNT(*) FROM reg_codes WHERE code = ? AND code NOT IN (SELECT reg_code FROM users)", reg_code) > 0
    End Function

    Public Shared Sub addUser(ByVal username As String, ByVal userpass As String, ByVal reg_code As String)
        ' With no column list, the values must follow the table's column order. Nothing here
        ' checks the code or name, so callers check first.
        run("INSERT INTO users VALUES (?, ?, ?)", username, userpass, reg_code)
    End Sub

End Class
