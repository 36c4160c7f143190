<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.PrintQueue" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<style type="text/css">.PrintQueue div, .PrintQueue table { height: auto !important; }</style>
<div class="PrintQueue">
  <asp:Panel ID="panelBabyLetters" runat="server">
    <asp:Panel ID="PanelTabStrip" runat="server">
      <iewc:TabStrip ID="tsBabyLetters" runat="server" TargetID="TabPages">
        <iewc:Tab Text="Pending Letters" />
        <iewc:Tab Text="Letter History" />
      </iewc:TabStrip>
    </asp:Panel>
    <iewc:MultiPage ID="TabPages" runat="server">
      <iewc:PageView runat="server">
        <asp:Panel ID="panelHelperButtons" runat="server">
          <asp:Button ID="btnAlltoPrint" runat="server" Text="All to Print" />
          <asp:Button ID="btnAllNeverPrint" runat="server" Text="All Never Print" />
          <asp:Button ID="btnResetPrint" runat="server" Text="Reset" />
          <asp:CheckBox ID="cbxIncludeIndDx" runat="server" Text="Include Individual Dx report" />
        </asp:Panel>
        <asp:DataGrid ID="grdPending" runat="server" AutoGenerateColumns="False" AllowSorting="True" DataKeyField="Letter_Copy_id">
          <Columns>
            <asp:BoundColumn DataField="Letter_Copy_id" Visible="False" />
            <asp:BoundColumn DataField="Baby_FullName" HeaderText="Baby" SortExpression="Baby_FullName" />
            <asp:BoundColumn DataField="Letter_title" HeaderText="Letter" SortExpression="Letter_title" />
            <asp:BoundColumn DataField="Contact_FullName" HeaderText="Recipient" SortExpression="Contact_FullName" />
            <asp:BoundColumn DataField="Letter_Copy_generated_on" HeaderText="Generated On" SortExpression="Letter_Copy_generated_on" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="IP_Class" HeaderText="Inpatient" SortExpression="IP_Class" />
            <asp:TemplateColumn HeaderText="Print / Hold / Never Print">
              <ItemTemplate>
                <asp:RadioButtonList ID="rblPrint" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
                  <asp:ListItem Value="P">Print</asp:ListItem>
                  <asp:ListItem Value="H" Selected="True">Hold</asp:ListItem>
                  <asp:ListItem Value="N">Never Print</asp:ListItem>
                </asp:RadioButtonList>
              </ItemTemplate>
            </asp:TemplateColumn>
            <asp:BoundColumn DataField="IP_date" HeaderText="IP Date" SortExpression="IP_date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="OP_Class" HeaderText="Outpatient" SortExpression="OP_Class" />
            <asp:BoundColumn DataField="Letter_Copy_letter_id" Visible="False" />
            <asp:BoundColumn DataField="Letter_Copy_baby_id" Visible="False" />
            <asp:BoundColumn DataField="OP_date" HeaderText="OP Date" SortExpression="OP_date" DataFormatString="{0:d}" />
            <asp:BoundColumn DataField="Letter_Copy_archive_file" Visible="False" />
            <asp:BoundColumn DataField="LCF_id" Visible="False" />
            <asp:BoundColumn DataField="Letter_description" Visible="False" />
            <asp:BoundColumn DataField="data_format" HeaderText="Format" SortExpression="data_format" />
            <asp:TemplateColumn Visible="False"><ItemTemplate></ItemTemplate></asp:TemplateColumn>
          </Columns>
        </asp:DataGrid>
        <asp:Panel ID="panelProcess" runat="server">
          <asp:Button ID="btnProcessPending" runat="server" Text="Process Pending Letters" />
        </asp:Panel>
        <asp:Panel ID="panelVerifyPrint" runat="server" Visible="False">
          <span>Did the letters print correctly?</span>
          <asp:Button ID="btnYes" runat="server" Text="Yes" />
          <asp:Button ID="btnNo" runat="server" Text="No" />
        </asp:Panel>
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:Panel ID="Panel2" runat="server">
          <span>From</span> <uc:HTDateBox ID="HistoryStartDate" runat="server" />
          <span>To</span> <uc:HTDateBox ID="HistoryEndDate" runat="server" />
          <asp:Button ID="btnHistoryReload" runat="server" Text="Reload" />
        </asp:Panel>
        <asp:DataGrid ID="grdHistory" runat="server" AutoGenerateColumns="False" AllowPaging="True" PageSize="25" AllowSorting="True" DataKeyField="Letter_Copy_letter_id">
          <Columns>
            <asp:TemplateColumn><ItemTemplate><asp:Image ID="missFileIco" runat="server" Visible="False" AlternateText="!" /></ItemTemplate></asp:TemplateColumn>
            <asp:BoundColumn DataField="Letter_Title" HeaderText="Letter" SortExpression="Letter_Title" />
            <asp:BoundColumn DataField="Baby_FullName" HeaderText="Baby" SortExpression="Baby_FullName" />
            <asp:BoundColumn DataField="Contact_FullName" HeaderText="Recipient" SortExpression="Contact_FullName" />
            <asp:BoundColumn DataField="Letter_Copy_Generated_On" HeaderText="Generated On" SortExpression="Letter_Copy_Generated_On" />
            <asp:BoundColumn DataField="Letter_Copy_Printed_on" HeaderText="Printed On" SortExpression="Letter_Copy_Printed_on" />
            <asp:TemplateColumn HeaderText="Resend">
              <ItemTemplate>
                <asp:CheckBox ID="cbPending" runat="server" />
              </ItemTemplate>
            </asp:TemplateColumn>
            <asp:BoundColumn DataField="Letter_Copy_id" Visible="False" />
            <asp:BoundColumn DataField="archive_exists" Visible="False" />
            <asp:BoundColumn DataField="generated_at_facility" HeaderText="Generated By" SortExpression="generated_at_facility" />
            <asp:BoundColumn DataField="data_format" HeaderText="Format" SortExpression="data_format" />
            <asp:BoundColumn DataField="Letter_Copy_baby_id" Visible="False" />
            <asp:BoundColumn DataField="deceased" Visible="False" />
          </Columns>
        </asp:DataGrid>
        <asp:Panel ID="pnlArchiveWarning" runat="server" Visible="False"><span>Letters marked ! have no archived file and cannot be resent.</span></asp:Panel>
        <asp:Panel ID="pnlDeceasedWarning" runat="server" Visible="False"><span>Some babies on this page are deceased; their letters cannot be resent.</span></asp:Panel>
        <asp:Panel ID="Panel3" runat="server">
          <asp:Button ID="btnProcessHistory" runat="server" Text="Resend Checked Letters" />
        </asp:Panel>
      </iewc:PageView>
    </iewc:MultiPage>
  </asp:Panel>
</div>
