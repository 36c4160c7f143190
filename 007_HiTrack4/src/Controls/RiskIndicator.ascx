<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.RiskIndicator" %>
<div class="RiskIndicator">
  <div><span>Risk Group</span> <asp:DropDownList ID="ddlGroup" runat="server" AutoPostBack="True" /></div>
  <asp:DataGrid ID="dgRisks" runat="server" AutoGenerateColumns="False">
    <Columns>
      <asp:BoundColumn DataField="label" HeaderText="Risk Indicator" />
      <asp:TemplateColumn HeaderText="Result">
        <ItemTemplate> <asp:RadioButtonList ID="rblResult" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="Y" Text="Yes" /><asp:ListItem Value="N" Text="No" /></asp:RadioButtonList></ItemTemplate>
      </asp:TemplateColumn>
      <asp:TemplateColumn HeaderText="Details">
        <ItemTemplate> <asp:TextBox ID="txtDetails" runat="server" /></ItemTemplate>
      </asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /> <asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
</div>
