<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.DxTest" %>
<div class="DxTest">
  <iewc:TabStrip ID="TabDxTests" runat="server" TargetID="PagesDxTests">
    <iewc:Tab Text="ABR" />
    <iewc:Tab Text="OAE" />
    <iewc:Tab Text="Tympanometry" />
    <iewc:Tab Text="Behavioral" />
  </iewc:TabStrip>
  <iewc:MultiPage ID="PagesDxTests" runat="server">
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgDxABR" runat="server">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnDxABRAdd" runat="server" Text="Add ABR" />
        <asp:Button ID="btnDxABREdit" runat="server" Text="Edit" />
        <asp:Button ID="btnDxABRDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgOAE" runat="server">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnOAEAdd" runat="server" Text="Add OAE" />
        <asp:Button ID="btnOAEEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnOAEDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgTym" runat="server">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnTymAdd" runat="server" Text="Add Tympanometry" />
        <asp:Button ID="btnTymEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnTymDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgBehav" runat="server">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnBehavAdd" runat="server" Text="Add Behavioral" />
        <asp:Button ID="btnBehavEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnBehavDelete" runat="server" Text="Delete" />
      </iewc:PageView>
  </iewc:MultiPage>
  <div><asp:Button ID="btnDxReport" runat="server" Text="Diagnostic Report" /> <asp:Label ID="lblDxMessage" runat="server" ForeColor="Red" /></div>
</div>
