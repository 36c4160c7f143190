<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.FacilityLetterUsage" %>
<div class="FacilityLetterUsage">
  <div><asp:DataGrid ID="dgdFacilityLetterUsage" runat="server">
      <Columns>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
      </Columns>
    </asp:DataGrid></div>
</div>
