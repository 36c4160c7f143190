<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ObjProperty" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="ObjProperty">
  <div><asp:Label ID="lblError" runat="server" /></div>
  <div><asp:Panel ID="notesdiv" runat="server"></asp:Panel></div>
  <div><b>Property</b><br /><asp:DataGrid ID="dgProperty" runat="server" AutoGenerateColumns="False">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
        <asp:BoundColumn DataField="property_name" HeaderText="Type" />
        <asp:BoundColumn DataField="value" HeaderText="Value" />
        <asp:BoundColumn DataField="date_created" HeaderText="Date Created" />
        <asp:BoundColumn DataField="change_datetime" HeaderText="Modified on" />
        <asp:BoundColumn DataField="change_user_id" HeaderText="User" />
      </Columns></asp:DataGrid></div>
  <div><asp:Button ID="btnAddNew" runat="server" Text="Add New" /></div>
  <asp:Panel ID="PnlEdit" runat="server">
  <div><asp:Label ID="lblAction" runat="server" /></div>
  <div><span>Object Property Name</span> <asp:DropDownList ID="ddlObjectPropertyName" runat="server" AutoPostBack="True" /></div>
  <div><asp:Label ID="lblPropertyName" runat="server" /></div>
  <div><span>Value</span> <asp:TextBox ID="txtValue" runat="server" /></div>
  <div><asp:Button ID="btnChange" runat="server" Text="Change" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><span>Custom Field Entry</span> <uc:LockableDDL ID="lckCustomFieldEntry" runat="server" /></div>
  </asp:Panel>
</div>
