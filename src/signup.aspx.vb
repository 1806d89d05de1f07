Imports System.Web
Imports System.Web.HttpContext
Imports System.Data.OleDb

Partial Public Class UserAuthentication_signup
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs the checks in order and shows only the first failing one in showtext, each in its own
    ''' color; addUser runs only once all of them pass.
    ''' </summary>
    Protected Sub btn_submit_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_submit.ServerClick
        ' Clears color left from an earlier postback; the missing-fields message sets none, so it
        ' shows in the default color.
        showtext.Style.Clear()

        ' Or evaluates all four tests; any empty field stops here, before the username and code
        ' lookups.
        If username.Text = "" Or userpass.Text = "" Or userpass2.Text = "" Or reg_code.Text = "" Then
            showtext.InnerText = "信息不全呢亲爱的~"
        ElseIf oath_user.checkerUserName(username.Text) Then
            showtext.Style.Add("color", "red")
            showtext.InnerText = "该用户名已经被注册"
        ElseIf String.Compare(userpass.Text, userpass2.Text) <> 0 Then
            ' String.Compare here is case-sensitive, so Abc and abc don't match.
            showtext.Style.Add("color", "yellow")
            showtext.InnerText = "两次密码不一致"
        ElseIf Not oath_user.checkCode(reg_code.Text) Then
            showtext.Style.Add("color", "orange")
            showtext.InnerText = "这个注册码不能用耶"
        Else
            ' If addUser throws, its message is shown in red instead of the success text.
            Try
                oath_user.addUser(username.Text, userpass.Text, reg_code.Text)
                showtext.Style.Add("color", "green")
                showtext.InnerText = username.Text & " 注册成功!"
            Catch ex As Exception
                showtext.Style.Add("color", "red")
                showtext.InnerText = "注册失败：" + ex.Message
            End Try

        End If
    End Sub

End Class
