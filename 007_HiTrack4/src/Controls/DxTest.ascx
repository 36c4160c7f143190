<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.DxTest" %>
<div class="DxTest">
  <div><asp:DataGrid ID="dgDxABR" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnDxABRAdd" runat="server" Text="Dx ABRAdd" /></div>
  <div><asp:Button ID="btnDxABREdit" runat="server" Text="Dx ABREdit" /></div>
  <div><asp:Button ID="btnDxABRDelete" runat="server" Text="Dx ABRDelete" /></div>
  <div><asp:DataGrid ID="dgOAE" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnOAEAdd" runat="server" Text="OAEAdd" /></div>
  <div><asp:Button ID="btnOAEEdit" runat="server" Text="OAEEdit" /></div>
  <div><asp:Button ID="btnOAEDelete" runat="server" Text="OAEDelete" /></div>
  <div><asp:DataGrid ID="dgTym" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnTymAdd" runat="server" Text="Tym Add" /></div>
  <div><asp:Button ID="btnTymEdit" runat="server" Text="Tym Edit" /></div>
  <div><asp:Button ID="btnTymDelete" runat="server" Text="Tym Delete" /></div>
  <div><asp:DataGrid ID="dgBehav" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnBehavAdd" runat="server" Text="Behav Add" /></div>
  <div><asp:Button ID="btnBehavEdit" runat="server" Text="Behav Edit" /></div>
  <div><asp:Button ID="btnBehavDelete" runat="server" Text="Behav Delete" /></div>
  <div><asp:Button ID="btnDxReport" runat="server" Text="Dx Report" /></div>
  <div><asp:Label ID="lblDxMessage" runat="server" /></div>
  <div><iewc:TabStrip ID="TabDxTests" runat="server"></iewc:TabStrip></div>
  <div><iewc:MultiPage ID="PagesDxTests" runat="server"></iewc:MultiPage></div>
</div>
