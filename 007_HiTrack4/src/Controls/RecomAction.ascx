<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.RecomAction" %>
<script type="text/javascript">
  var raSelected = null;
  // A row was clicked: remember its index for Delete and its id for Edit; a double click edits.
  function rowSelected(recomId, babyId, rowIndex, edit) {
    raSelected = recomId;
    var hid = document.querySelector('[id$="hidSelectedRow"]');
    if (hid) hid.value = rowIndex;
    var grid = document.querySelector('[id$="dgRecomActionList"]');
    if (grid) {
      var rows = grid.getElementsByTagName('tr');
      for (var i = 1; i < rows.length; i++) rows[i].style.backgroundColor = (i - 1 == rowIndex) ? '#c8d8f0' : '';
    }
    if (edit) raOpen('edit');
  }
  function raOpen(mode) {
    if (mode != 'new' && !raSelected) { alert('Select a recommended action first.'); return false; }
    window.open('RecomActionDetail.aspx?mode=' + mode + (mode == 'new' ? '' : '&RecomId=' + raSelected), 'RecomActionDetail',
      'width=760,height=600,resizable=yes,scrollbars=yes');
    return false;
  }
</script>
<div class="RecomAction">
  <asp:GridView ID="dgRecomActionList" runat="server" AutoGenerateColumns="False">
    <Columns>
      <asp:BoundField DataField="action_type" HeaderText="Action" />
      <asp:BoundField DataField="status" HeaderText="Status" />
      <asp:BoundField DataField="recom_date" HeaderText="Recommended" DataFormatString="{0:d}" />
      <asp:BoundField DataField="target_date_str" HeaderText="Target" />
      <asp:BoundField DataField="confirm_date" HeaderText="Confirmed" DataFormatString="{0:d}" />
      <asp:BoundField DataField="resp_party_name" HeaderText="Responsible" />
      <asp:BoundField DataField="med_person_name" HeaderText="Medical Person" />
      <asp:BoundField DataField="shortNotes" HeaderText="Notes" />
    </Columns>
  </asp:GridView>
  <asp:HiddenField ID="hidSelectedRow" runat="server" />
  <div>
    <input type="button" value="Add" style='<%# GetVisibiltyForAddButton() %>' onclick="return raOpen('new');" />
    <input type="button" value="Edit" style='<%# GetVisibiltyForEditAndDeleteButtons() %>' onclick="return raOpen('edit');" />
    <asp:Button ID="BtnDelete" runat="server" Text="Delete" />
  </div>
</div>
