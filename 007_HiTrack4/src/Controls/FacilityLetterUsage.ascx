<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.FacilityLetterUsage" %>
<div class="FacilityLetterUsage">
  <asp:DataGrid ID="dgdFacilityLetterUsage" runat="server" AutoGenerateColumns="False" DataKeyField="id">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:BoundColumn DataField="title" HeaderText="Letter" />
      <asp:TemplateColumn HeaderText="Used">
        <ItemTemplate>
          <asp:CheckBox ID="chkUsed" runat="server" />
        </ItemTemplate>
      </asp:TemplateColumn>
      <asp:BoundColumn DataField="description" HeaderText="Description" />
      <asp:ButtonColumn CommandName="Select" Text="Select" />
    </Columns>
  </asp:DataGrid>
</div>
