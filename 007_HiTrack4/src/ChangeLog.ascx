<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ChangeLog" %>
<div class="ChangeLog">
  <div><span>Log</span> <asp:DropDownList ID="ddlMode" runat="server">
      <asp:ListItem Value="Changes" Text="Changes" />
      <asp:ListItem Value="Views" Text="Record views" />
    </asp:DropDownList>
    <span>From</span> <asp:TextBox ID="txtStartDate" runat="server" Columns="10" />
    <span>To</span> <asp:TextBox ID="txtEndDate" runat="server" Columns="10" />
    <asp:Button ID="btnGo" runat="server" Text="Go" /></div>
  <div><asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
  <asp:DataGrid ID="dgLog" runat="server" AutoGenerateColumns="True" />
</div>
