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
        <asp:DataGrid ID="dgDxABR" runat="server" AutoGenerateColumns="False">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
            <asp:BoundColumn DataField="test_date" HeaderText="Date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="EHDI_Stage_desc" HeaderText="Stage" />
            <asp:BoundColumn DataField="ear_desc" HeaderText="Ear" />
            <asp:BoundColumn DataField="test_type_desc" HeaderText="Type" />
            <asp:BoundColumn DataField="Test_Result_desc" HeaderText="Result" />
            <asp:BoundColumn DataField="Tester_FullName" HeaderText="Tester" />
            <asp:BoundColumn DataField="frq250" HeaderText="250" />
            <asp:BoundColumn DataField="frq500" HeaderText="500" />
            <asp:BoundColumn DataField="frq1000" HeaderText="1000" />
            <asp:BoundColumn DataField="frq2000" HeaderText="2000" />
            <asp:BoundColumn DataField="frq4000" HeaderText="4000" />
            <asp:BoundColumn DataField="frqWaveV" HeaderText="Wave V" />
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnDxABRAdd" runat="server" Text="Add ABR" />
        <asp:Button ID="btnDxABREdit" runat="server" Text="Edit" />
        <asp:Button ID="btnDxABRDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgOAE" runat="server" AutoGenerateColumns="False">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
            <asp:BoundColumn DataField="test_date" HeaderText="Date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="EHDI_Stage_desc" HeaderText="Stage" />
            <asp:BoundColumn DataField="ear_desc" HeaderText="Ear" />
            <asp:BoundColumn DataField="test_type_desc" HeaderText="Type" />
            <asp:BoundColumn DataField="Test_Result_desc" HeaderText="Result" />
            <asp:BoundColumn DataField="Tester_FullName" HeaderText="Tester" />
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnOAEAdd" runat="server" Text="Add OAE" />
        <asp:Button ID="btnOAEEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnOAEDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgTym" runat="server" AutoGenerateColumns="False">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
            <asp:BoundColumn DataField="test_date" HeaderText="Date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="EHDI_Stage_desc" HeaderText="Stage" />
            <asp:BoundColumn DataField="ear_desc" HeaderText="Ear" />
            <asp:BoundColumn DataField="test_type_desc" HeaderText="Type" />
            <asp:BoundColumn DataField="Test_Result_desc" HeaderText="Result" />
            <asp:BoundColumn DataField="Tester_FullName" HeaderText="Tester" />
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnTymAdd" runat="server" Text="Add Tympanometry" />
        <asp:Button ID="btnTymEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnTymDelete" runat="server" Text="Delete" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgBehav" runat="server" AutoGenerateColumns="False">
          <SelectedItemStyle BackColor="#C8D8F0" />
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
            <asp:BoundColumn DataField="test_date" HeaderText="Date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="EHDI_Stage_desc" HeaderText="Stage" />
            <asp:BoundColumn DataField="ear_desc" HeaderText="Ear" />
            <asp:BoundColumn DataField="test_type_desc" HeaderText="Type" />
            <asp:BoundColumn DataField="conduction_desc" HeaderText="Conduction" />
            <asp:BoundColumn DataField="Tester_FullName" HeaderText="Tester" />
            <asp:BoundColumn HeaderText="0.5 kHz" />
            <asp:BoundColumn DataField="1KHz" HeaderText="1 kHz" />
            <asp:BoundColumn DataField="2KHz" HeaderText="2 kHz" />
            <asp:BoundColumn DataField="3KHz" HeaderText="3 kHz" />
            <asp:BoundColumn DataField="4KHz" HeaderText="4 kHz" />
            <asp:BoundColumn DataField="6KHz" HeaderText="6 kHz" />
            <asp:BoundColumn DataField="8KHz" HeaderText="8 kHz" />
            <asp:BoundColumn DataField="SRT" HeaderText="SRT" />
            <asp:BoundColumn DataField="SD" HeaderText="SD" />
          </Columns>
        </asp:DataGrid>
        <asp:Button ID="btnBehavAdd" runat="server" Text="Add Behavioral" />
        <asp:Button ID="btnBehavEdit" runat="server" Text="Edit" />
        <asp:Button ID="btnBehavDelete" runat="server" Text="Delete" />
      </iewc:PageView>
  </iewc:MultiPage>
  <div><asp:Button ID="btnDxReport" runat="server" Text="Diagnostic Report" /> <asp:Label ID="lblDxMessage" runat="server" ForeColor="Red" /></div>
</div>
