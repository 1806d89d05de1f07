Imports System.IO
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Inheriting lets the tests set the inherited controls and call btn_submit_ServerClick directly.
''' </summary>
Public Class SignupTests
    Inherits UserAuthentication_signup

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test gets its own empty temp
        ' database.
        Dim dir As String = Directory.CreateDirectory(Path.GetTempPath() & Path.GetRandomFileName()).FullName & "/"
        ' This points |DataDirectory| in oath_user's connection string at this directory.
        AppDomain.CurrentDomain.SetData("DataDirectory", dir)
        Using conn As New SqliteConnection("Data Source=" & dir & "user.mdb")
            conn.Open()
            ' This builds the schema from user.sql, then seeds an unused code 'c1' and a user
            ' 'taken' who already holds 'c0'.
            Call New SqliteCommand(File.ReadAllText("../../../../src/App_Data/user.sql") & "INSERT INTO reg_codes VALUES ('c1'); INSERT INTO users VALUES ('taken', 'pw', 'c0');", conn).ExecuteNonQuery()
        End Using
        ' The handler writes its result message into showtext.
        showtext = New HtmlGenericControl()
    End Sub

    Private Function Submit(ByVal code As String, ByVal name As String, ByVal pass2 As String) As String
        reg_code = New TextBox With {.Text = code}
        username = New TextBox With {.Text = name}
        userpass = New TextBox With {.Text = "pw"}
        userpass2 = New TextBox With {.Text = pass2}
        btn_submit_ServerClick(Nothing, EventArgs.Empty)
        Return showtext.InnerText
    End Function

    <Fact>
    Public Sub SignsUpOncePerCode()
        Assert.Equal("alice 注册成功!", Submit("c1", "alice", "pw"))
        ' Alice's row now holds 'c1', so checkCode rejects it for Bob.
        Assert.Equal("这个注册码不能用耶", Submit("c1", "bob", "pw"))
    End Sub

    <Theory>
    <InlineData("", "alice", "pw", "信息不全呢亲爱的~")>
    <InlineData("c1", "taken", "pw", "该用户名已经被注册")>
    <InlineData("c1", "alice", "px", "两次密码不一致")>
    <InlineData("nope", "alice", "pw", "这个注册码不能用耶")>
    Public Sub RefusesBadInput(ByVal code As String, ByVal name As String, ByVal pass2 As String, ByVal message As String)
        ' An empty code gives the incomplete-input message, and 'nope' is absent from reg_codes.
        Assert.Equal(message, Submit(code, name, pass2))
    End Sub
End Class
