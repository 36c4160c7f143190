<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.HearingDispositionHistory" %>
<div class="HearingDispositionHistory">
  <div><asp:DataGrid ID="dgHDHistory" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
  <div><span>Right MC</span> <asp:DropDownList ID="ddlRight_MC" runat="server" /></div>
  <div><span>Left MC</span> <asp:DropDownList ID="ddlLeft_MC" runat="server" /></div>
  <div><span>SF MC</span> <asp:DropDownList ID="ddlSF_MC" runat="server" /></div>
  <div><asp:Button ID="btnSaveMC" runat="server" Text="Save MC" /></div>
  <div><input type="hidden" id="hidRefreshRATs" runat="server" /></div>
</div>
