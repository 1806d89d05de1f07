Option Strict On
Option Explicit On


Partial Public Class UserAuthentication_signup
    
    '''<summary>
    '''showtext 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents showtext As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    
    '''<summary>
    '''reg_code 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents reg_code As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''username 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents username As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''userpass 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents userpass As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''userpass2 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents userpass2 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''btn_submit 控件。
    '''</summary>
    '''<remarks>
    '''自动生成的字段。
    '''若要进行修改，请将字段声明从设计器文件移到代码隐藏文件。
    '''</remarks>
    Protected WithEvents btn_submit As Global.System.Web.UI.HtmlControls.HtmlButton
End Class
