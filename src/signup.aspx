<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="signup.aspx.vb" Inherits="UserAuthentication_signup" %>
<form runat="server">
<p id="showtext" runat="server"></p>
<p>注册码 <asp:TextBox ID="reg_code" runat="server" /></p>
<p>用户名 <asp:TextBox ID="username" runat="server" /></p>
<p>密码 <asp:TextBox ID="userpass" runat="server" TextMode="Password" /></p>
<p>确认密码 <asp:TextBox ID="userpass2" runat="server" TextMode="Password" /></p>
<button id="btn_submit" runat="server">注册</button>
</form>
