<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyScreeningHistoryList" %>
<div class="BabyScreeningHistoryList">
  <div><asp:Label ID="Label1" runat="server" /></div>
  <div><asp:Label ID="lblEditDeleteMessage" runat="server" /></div>
  <div><asp:DataGrid ID="dgdResults" runat="server">
      <Columns>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
      </Columns>
    </asp:DataGrid></div>
</div>
