<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.BabyLetters" %>
<div class="BabyLetters">
  <h4>Pending letters</h4>
  <asp:DataGrid ID="dgPending" runat="server" AutoGenerateColumns="False" DataKeyField="Letter_Copy_id">
    <Columns>
      <asp:TemplateColumn HeaderText="Select">
        <ItemTemplate> <asp:CheckBox ID="chkSelect" runat="server" /></ItemTemplate>
      </asp:TemplateColumn>
      <asp:BoundColumn DataField="Letter_title" HeaderText="Letter" />
      <asp:BoundColumn DataField="Contact_FullName" HeaderText="Recipient" />
      <asp:BoundColumn DataField="Letter_Copy_generated_on" HeaderText="Generated On" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="data_format" HeaderText="Format" />
    </Columns>
  </asp:DataGrid>
  <div><asp:Button ID="btnPrint" runat="server" Text="Print Selected" /> <asp:Button ID="btnNeverPrint" runat="server" Text="Never Print Selected" /></div>
  <asp:Panel ID="panelVerifyPrint" runat="server" Visible="False">
    <span>Did the letters print correctly?</span>
    <asp:Button ID="btnYes" runat="server" Text="Yes" />
    <asp:Button ID="btnNo" runat="server" Text="No" />
  </asp:Panel>
  <h4>Request letters</h4>
  <asp:DataGrid ID="dgRequests" runat="server" AutoGenerateColumns="False" DataKeyField="letter_id">
    <Columns>
      <asp:TemplateColumn HeaderText="Generate">
        <ItemTemplate> <asp:CheckBox ID="chkGenerate" runat="server" /></ItemTemplate>
      </asp:TemplateColumn>
      <asp:BoundColumn DataField="title" HeaderText="Letter" />
    </Columns>
  </asp:DataGrid>
  <div><asp:Button ID="btnRequest" runat="server" Text="Request Selected" /></div>
  <h4>Letter history</h4>
  <asp:DataGrid ID="dgHistory" runat="server" AutoGenerateColumns="False">
    <Columns>
      <asp:BoundColumn DataField="Letter_Title" HeaderText="Letter" />
      <asp:BoundColumn DataField="contact_FullName" HeaderText="Recipient" />
      <asp:BoundColumn DataField="Letter_Copy_Printed_on" HeaderText="Printed On" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="data_format" HeaderText="Format" />
    </Columns>
  </asp:DataGrid>
</div>
