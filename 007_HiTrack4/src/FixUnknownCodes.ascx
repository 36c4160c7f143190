<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FixUnknownCodes" %>
<script type="text/javascript">
  // Unknown-code placeholders: list them (petition L), show one's use (U) and its possible
  // replacements (F), and replace it (R) through FixUC.aspx, the page GetDataLoc names; the
  // replacement takes on the placeholder's alternate ID (its unknown code).
  var fucAuth = <%# GetAuth() %>;
  var fucLoc = <%# GetDataLoc() %>;
  var fucSel = null;
  function fucRoot() {
    var p = location.pathname, i = p.toLowerCase().indexOf('/hitrack_4_web_pl');
    return i >= 0 ? p.substring(0, i + 17) : '';
  }
  function fucGet(q, done) {
    var x = new XMLHttpRequest();
    x.open('GET', fucRoot() + fucLoc + q, true);
    x.onload = function () { done(x.responseXML); };
    x.send();
  }
  function fucText(node, name) {
    var e = node.getElementsByTagName(name)[0];
    return e ? e.textContent : '';
  }
  function fucMessage(xml) {
    var r = xml && xml.documentElement;
    return r ? r.textContent : '';
  }
  function fucList() {
    fucGet('petition=L', function (xml) {
      var rows = xml ? xml.documentElement.getElementsByTagName('SPL') : [], html = '';
      for (var i = 0; i < rows.length; i++) {
        var r = rows[i];
        html += '<tr style="cursor:pointer" onclick="fucPick(this)" data-id="' + fucText(r, 'id') + '" data-type="' + fucText(r, 'system_use_type') +
          '" data-view="' + fucText(r, 'view_id') + '" data-alt="' + fucText(r, 'alt_id') + '"><td>' + fucText(r, 'party_name') + '</td><td>' + fucText(r, 'use_type_desc') + '</td><td>' + fucText(r, 'alt_id') + '</td></tr>';
      }
      document.getElementById('fucRows').innerHTML = html || '<tr><td colspan="3">No unknown code placeholders.</td></tr>';
    });
  }
  function fucPick(tr) {
    var trs = document.getElementById('fucRows').getElementsByTagName('tr');
    for (var i = 0; i < trs.length; i++) trs[i].style.backgroundColor = '';
    tr.style.backgroundColor = '#c8d8f0';
    fucSel = { id: tr.getAttribute('data-id'), type: tr.getAttribute('data-type'), view: tr.getAttribute('data-view'), alt: tr.getAttribute('data-alt') };
    fucGet('petition=U,' + fucSel.id + ',' + fucSel.view, function (xml) { document.getElementById('fucMsg').innerHTML = fucMessage(xml); });
    fucGet('petition=F,' + fucSel.type + ',' + fucSel.view, function (xml) {
      var ddl = document.querySelector('[id$="dllReplaceWithItem"]'), rows = xml ? xml.documentElement.getElementsByTagName('SPL') : [];
      ddl.options.length = 0;
      for (var i = 0; i < rows.length; i++)
        if (fucText(rows[i], 'id') != fucSel.id) ddl.options.add(new Option(fucText(rows[i], 'party_name'), fucText(rows[i], 'id')));
    });
  }
  function fucReplace() {
    var ddl = document.querySelector('[id$="dllReplaceWithItem"]');
    if (!fucSel || ddl.selectedIndex < 0) { alert('Choose a placeholder and the item to replace it with.'); return false; }
    var demographic = document.getElementById('fucDemographic').checked ? 'true' : 'false';
    fucGet('petition=R,' + fucSel.id + ',' + ddl.value + ',' + encodeURIComponent(fucSel.alt.replace(/,/g, ' ')) + ',' + demographic + ',' + fucAuth + ',' + fucSel.view, function (xml) {
      alert(fucMessage(xml));
      location.href = location.href;
    });
    return false;
  }
  window.addEventListener('load', fucList);
</script>
<div class="FixUnknownCodes">
  <table border="1" cellspacing="0"><thead><tr><th>Placeholder</th><th>Type</th><th>ID</th></tr></thead><tbody id="fucRows"></tbody></table>
  <div id="fucMsg"></div>
  <div><span>Replace with</span> <asp:DropDownList ID="dllReplaceWithItem" runat="server" />
    <input type="checkbox" id="fucDemographic" /> <label for="fucDemographic">Also copy the demographic data</label>
    <input type="button" value="Replace" onclick="return fucReplace();" /></div>
  <div><asp:Button ID="btnCloseUC" runat="server" Text="Close" /></div>
</div>
