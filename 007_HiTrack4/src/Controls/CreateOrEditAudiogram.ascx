<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.CreateOrEditAudiogram" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="CreateOrEditAudiogram">
  <div><input type="hidden" id="ClearToPost" runat="server" /></div>
  <div><asp:Label ID="TitleLbl" runat="server" /></div>
  <div><span>Create Date</span> <uc:HTDateBox ID="CreateDate" runat="server" /></div>
  <div><span>Audiologist</span> <uc:LockableDDL ID="lckAudiologist" runat="server" /></div>
  <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" /></div>
  <div><span>Test Desc</span> <asp:DropDownList ID="ddlTestDesc" runat="server" /></div>
  <div><span>Title</span> <input type="text" id="audTitle" maxlength="64" /></div>
  <div id="audEditor"></div>
  <div><asp:Button ID="btnSaveAudiogram" runat="server" Text="Save Audiogram" OnClientClick="return audSave(this);" /></div>
  <script type="text/javascript">
    // The editor: a row per frequency, a column per symbol (ear, conduction, masking), a level in
    // dB in a cell, NR ticked for no response. It starts from the f<frequency>s<symbol>[nr] fields
    // the control fills when editing. Save posts what the control reads on its first request:
    // ff<frequency>s<symbol>[nr], ssym<symbol> ("y" when used), audiologist, baby_stage, title and
    // the date, as a plain form (no view state).
    var audFreqs = ['125', '250', '500', '750', '1000', '1500', '2000', '3000', '4000', '6000', '8000'];
    var audSyms = ['R air', 'L air', 'R air masked', 'L air masked', 'R bone', 'L bone', 'R bone masked', 'L bone masked', 'SF bone', 'SF air'];
    function audField(id) { return document.querySelector('[id$="_' + id + '"]'); }
    function audBuild() {
      var h = '<table border="1" cellspacing="0"><tr><th>Hz</th>';
      for (var s = 1; s <= 10; s++) h += '<th>' + audSyms[s - 1] + '</th>';
      for (var f = 1; f <= 11; f++) {
        h += '</tr><tr><th>' + audFreqs[f - 1] + '</th>';
        for (var s = 1; s <= 10; s++) {
          var v = audField('f' + f + 's' + s), nr = audField('f' + f + 's' + s + 'nr');
          var val = v && v.value ? v.value : (nr && nr.value ? nr.value : '');
          h += '<td><input id="aud' + f + '_' + s + '" size="3" value="' + val + '" /><input type="checkbox" id="audnr' + f + '_' + s + '" title="no response"' + (!(v && v.value) && nr && nr.value ? ' checked' : '') + ' /></td>';
        }
      }
      document.getElementById('audEditor').innerHTML = h + '</tr></table>';
      var t = audField('getTitle'); if (t) document.getElementById('audTitle').value = t.value;
    }
    function audSave(btn) {
      var form = btn.form;
      function add(n, v) { var i = document.createElement('input'); i.type = 'hidden'; i.name = n; i.value = v; form.appendChild(i); }
      for (var s = 1; s <= 10; s++) {
        var used = 'n';
        for (var f = 1; f <= 11; f++) {
          var v = document.getElementById('aud' + f + '_' + s).value.trim();
          if (v != '') { add('ff' + f + 's' + s + (document.getElementById('audnr' + f + '_' + s).checked ? 'nr' : ''), v); used = 'y'; }
        }
        add('ssym' + s, used);
      }
      var d = audField('CreateDate_field').value.split('/');
      add('hidBirthMonthSubmit', d[0]); add('hidBirthDaySubmit', d[1]); add('hidBirthYearSubmit', d[2]);
      add('audiologist', audField('lckAudiologist_ddlList').value);
      add('baby_stage', audField('ddlStage').value);
      add('title', document.getElementById('audTitle').value);
      add('CreateOrEditAudiogram', 'CreateOrEditAudiogram');
      ['__VIEWSTATE', '__EVENTTARGET', '__EVENTARGUMENT', '__EVENTVALIDATION'].forEach(function (n) { var e = form.elements[n]; if (e) e.parentNode.removeChild(e); });
      form.submit();
      return false;
    }
    window.addEventListener('load', audBuild);
  </script>
  <div><input type="hidden" id="f1s1" runat="server" /></div>
  <div><input type="hidden" id="f2s1" runat="server" /></div>
  <div><input type="hidden" id="f3s1" runat="server" /></div>
  <div><input type="hidden" id="f4s1" runat="server" /></div>
  <div><input type="hidden" id="f5s1" runat="server" /></div>
  <div><input type="hidden" id="f6s1" runat="server" /></div>
  <div><input type="hidden" id="f7s1" runat="server" /></div>
  <div><input type="hidden" id="f8s1" runat="server" /></div>
  <div><input type="hidden" id="f9s1" runat="server" /></div>
  <div><input type="hidden" id="f10s1" runat="server" /></div>
  <div><input type="hidden" id="f11s1" runat="server" /></div>
  <div><input type="hidden" id="array" runat="server" /></div>
  <div><input type="hidden" id="testCount" runat="server" /></div>
  <div><input type="hidden" id="sym1" runat="server" /></div>
  <div><input type="hidden" id="f1s1nr" runat="server" /></div>
  <div><input type="hidden" id="f2s1nr" runat="server" /></div>
  <div><input type="hidden" id="f3s1nr" runat="server" /></div>
  <div><input type="hidden" id="f4s1nr" runat="server" /></div>
  <div><input type="hidden" id="f5s1nr" runat="server" /></div>
  <div><input type="hidden" id="f6s1nr" runat="server" /></div>
  <div><input type="hidden" id="f7s1nr" runat="server" /></div>
  <div><input type="hidden" id="f8s1nr" runat="server" /></div>
  <div><input type="hidden" id="f9s1nr" runat="server" /></div>
  <div><input type="hidden" id="f10s1nr" runat="server" /></div>
  <div><input type="hidden" id="f11s1nr" runat="server" /></div>
  <div><input type="hidden" id="getTitle" runat="server" /></div>
  <div><input type="hidden" id="TestSelected" runat="server" /></div>
  <div><input type="hidden" id="f1s2" runat="server" /></div>
  <div><input type="hidden" id="f1s3" runat="server" /></div>
  <div><input type="hidden" id="f1s4" runat="server" /></div>
  <div><input type="hidden" id="f1s5" runat="server" /></div>
  <div><input type="hidden" id="f1s6" runat="server" /></div>
  <div><input type="hidden" id="f1s7" runat="server" /></div>
  <div><input type="hidden" id="f1s8" runat="server" /></div>
  <div><input type="hidden" id="f1s9" runat="server" /></div>
  <div><input type="hidden" id="f1s10" runat="server" /></div>
  <div><input type="hidden" id="f1s11" runat="server" /></div>
  <div><input type="hidden" id="f2s2" runat="server" /></div>
  <div><input type="hidden" id="f2s3" runat="server" /></div>
  <div><input type="hidden" id="f2s4" runat="server" /></div>
  <div><input type="hidden" id="f2s5" runat="server" /></div>
  <div><input type="hidden" id="f2s6" runat="server" /></div>
  <div><input type="hidden" id="f2s7" runat="server" /></div>
  <div><input type="hidden" id="f2s8" runat="server" /></div>
  <div><input type="hidden" id="f2s9" runat="server" /></div>
  <div><input type="hidden" id="f2s10" runat="server" /></div>
  <div><input type="hidden" id="f2s11" runat="server" /></div>
  <div><input type="hidden" id="f3s2" runat="server" /></div>
  <div><input type="hidden" id="f3s3" runat="server" /></div>
  <div><input type="hidden" id="f3s4" runat="server" /></div>
  <div><input type="hidden" id="f3s5" runat="server" /></div>
  <div><input type="hidden" id="f3s6" runat="server" /></div>
  <div><input type="hidden" id="f3s7" runat="server" /></div>
  <div><input type="hidden" id="f3s8" runat="server" /></div>
  <div><input type="hidden" id="f3s9" runat="server" /></div>
  <div><input type="hidden" id="f3s10" runat="server" /></div>
  <div><input type="hidden" id="f3s11" runat="server" /></div>
  <div><input type="hidden" id="f4s2" runat="server" /></div>
  <div><input type="hidden" id="f4s3" runat="server" /></div>
  <div><input type="hidden" id="f4s4" runat="server" /></div>
  <div><input type="hidden" id="f4s5" runat="server" /></div>
  <div><input type="hidden" id="f4s6" runat="server" /></div>
  <div><input type="hidden" id="f4s7" runat="server" /></div>
  <div><input type="hidden" id="f4s8" runat="server" /></div>
  <div><input type="hidden" id="f4s9" runat="server" /></div>
  <div><input type="hidden" id="f4s10" runat="server" /></div>
  <div><input type="hidden" id="f4s11" runat="server" /></div>
  <div><input type="hidden" id="f5s2" runat="server" /></div>
  <div><input type="hidden" id="f5s3" runat="server" /></div>
  <div><input type="hidden" id="f5s4" runat="server" /></div>
  <div><input type="hidden" id="f5s5" runat="server" /></div>
  <div><input type="hidden" id="f5s6" runat="server" /></div>
  <div><input type="hidden" id="f5s7" runat="server" /></div>
  <div><input type="hidden" id="f5s8" runat="server" /></div>
  <div><input type="hidden" id="f5s9" runat="server" /></div>
  <div><input type="hidden" id="f5s10" runat="server" /></div>
  <div><input type="hidden" id="f5s11" runat="server" /></div>
  <div><input type="hidden" id="f6s2" runat="server" /></div>
  <div><input type="hidden" id="f6s3" runat="server" /></div>
  <div><input type="hidden" id="f6s4" runat="server" /></div>
  <div><input type="hidden" id="f6s5" runat="server" /></div>
  <div><input type="hidden" id="f6s6" runat="server" /></div>
  <div><input type="hidden" id="f6s7" runat="server" /></div>
  <div><input type="hidden" id="f6s8" runat="server" /></div>
  <div><input type="hidden" id="f6s9" runat="server" /></div>
  <div><input type="hidden" id="f6s10" runat="server" /></div>
  <div><input type="hidden" id="f6s11" runat="server" /></div>
  <div><input type="hidden" id="f7s2" runat="server" /></div>
  <div><input type="hidden" id="f7s3" runat="server" /></div>
  <div><input type="hidden" id="f7s4" runat="server" /></div>
  <div><input type="hidden" id="f7s5" runat="server" /></div>
  <div><input type="hidden" id="f7s6" runat="server" /></div>
  <div><input type="hidden" id="f9s9nr" runat="server" /></div>
  <div><input type="hidden" id="f9s10nr" runat="server" /></div>
  <div><input type="hidden" id="f9s11nr" runat="server" /></div>
  <div><input type="hidden" id="f10s2nr" runat="server" /></div>
  <div><input type="hidden" id="f10s3nr" runat="server" /></div>
  <div><input type="hidden" id="f10s4nr" runat="server" /></div>
  <div><input type="hidden" id="f10s5nr" runat="server" /></div>
  <div><input type="hidden" id="f10s6nr" runat="server" /></div>
  <div><input type="hidden" id="f10s7nr" runat="server" /></div>
  <div><input type="hidden" id="f10s8nr" runat="server" /></div>
  <div><input type="hidden" id="f10s9nr" runat="server" /></div>
  <div><input type="hidden" id="f10s10nr" runat="server" /></div>
  <div><input type="hidden" id="f10s11nr" runat="server" /></div>
  <div><input type="hidden" id="f11s2nr" runat="server" /></div>
  <div><input type="hidden" id="f11s3nr" runat="server" /></div>
  <div><input type="hidden" id="f11s4nr" runat="server" /></div>
  <div><input type="hidden" id="f11s5nr" runat="server" /></div>
  <div><input type="hidden" id="f11s6nr" runat="server" /></div>
  <div><input type="hidden" id="f11s7nr" runat="server" /></div>
  <div><input type="hidden" id="f11s8nr" runat="server" /></div>
  <div><input type="hidden" id="f11s9nr" runat="server" /></div>
  <div><input type="hidden" id="f11s10nr" runat="server" /></div>
  <div><input type="hidden" id="f11s11nr" runat="server" /></div>
  <div><input type="hidden" id="f7s7" runat="server" /></div>
  <div><input type="hidden" id="f7s8" runat="server" /></div>
  <div><input type="hidden" id="f7s9" runat="server" /></div>
  <div><input type="hidden" id="f7s10" runat="server" /></div>
  <div><input type="hidden" id="f7s11" runat="server" /></div>
  <div><input type="hidden" id="f8s2" runat="server" /></div>
  <div><input type="hidden" id="f8s3" runat="server" /></div>
  <div><input type="hidden" id="f8s4" runat="server" /></div>
  <div><input type="hidden" id="f8s5" runat="server" /></div>
  <div><input type="hidden" id="f8s6" runat="server" /></div>
  <div><input type="hidden" id="f8s7" runat="server" /></div>
  <div><input type="hidden" id="f8s8" runat="server" /></div>
  <div><input type="hidden" id="f8s9" runat="server" /></div>
  <div><input type="hidden" id="f8s10" runat="server" /></div>
  <div><input type="hidden" id="f8s11" runat="server" /></div>
  <div><input type="hidden" id="f9s2" runat="server" /></div>
  <div><input type="hidden" id="f9s3" runat="server" /></div>
  <div><input type="hidden" id="f9s4" runat="server" /></div>
  <div><input type="hidden" id="f9s5" runat="server" /></div>
  <div><input type="hidden" id="f9s6" runat="server" /></div>
  <div><input type="hidden" id="f9s7" runat="server" /></div>
  <div><input type="hidden" id="f9s8" runat="server" /></div>
  <div><input type="hidden" id="f9s9" runat="server" /></div>
  <div><input type="hidden" id="f9s10" runat="server" /></div>
  <div><input type="hidden" id="f9s11" runat="server" /></div>
  <div><input type="hidden" id="f10s2" runat="server" /></div>
  <div><input type="hidden" id="f10s3" runat="server" /></div>
  <div><input type="hidden" id="f10s4" runat="server" /></div>
  <div><input type="hidden" id="f10s5" runat="server" /></div>
  <div><input type="hidden" id="f10s6" runat="server" /></div>
  <div><input type="hidden" id="f10s7" runat="server" /></div>
  <div><input type="hidden" id="f10s8" runat="server" /></div>
  <div><input type="hidden" id="f10s9" runat="server" /></div>
  <div><input type="hidden" id="f10s10" runat="server" /></div>
  <div><input type="hidden" id="f10s11" runat="server" /></div>
  <div><input type="hidden" id="f11s2" runat="server" /></div>
  <div><input type="hidden" id="f11s3" runat="server" /></div>
  <div><input type="hidden" id="f11s4" runat="server" /></div>
  <div><input type="hidden" id="f11s5" runat="server" /></div>
  <div><input type="hidden" id="f11s6" runat="server" /></div>
  <div><input type="hidden" id="f11s7" runat="server" /></div>
  <div><input type="hidden" id="f11s8" runat="server" /></div>
  <div><input type="hidden" id="f11s9" runat="server" /></div>
  <div><input type="hidden" id="f11s10" runat="server" /></div>
  <div><input type="hidden" id="f11s11" runat="server" /></div>
  <div><input type="hidden" id="sym2" runat="server" /></div>
  <div><input type="hidden" id="sym3" runat="server" /></div>
  <div><input type="hidden" id="sym4" runat="server" /></div>
  <div><input type="hidden" id="sym5" runat="server" /></div>
  <div><input type="hidden" id="sym6" runat="server" /></div>
  <div><input type="hidden" id="sym7" runat="server" /></div>
  <div><input type="hidden" id="sym8" runat="server" /></div>
  <div><input type="hidden" id="sym9" runat="server" /></div>
  <div><input type="hidden" id="sym10" runat="server" /></div>
  <div><input type="hidden" id="sym11" runat="server" /></div>
  <div><input type="hidden" id="f1s2nr" runat="server" /></div>
  <div><input type="hidden" id="f1s3nr" runat="server" /></div>
  <div><input type="hidden" id="f1s4nr" runat="server" /></div>
  <div><input type="hidden" id="f1s5nr" runat="server" /></div>
  <div><input type="hidden" id="f1s6nr" runat="server" /></div>
  <div><input type="hidden" id="f1s7nr" runat="server" /></div>
  <div><input type="hidden" id="f1s8nr" runat="server" /></div>
  <div><input type="hidden" id="f1s9nr" runat="server" /></div>
  <div><input type="hidden" id="f1s10nr" runat="server" /></div>
  <div><input type="hidden" id="f1s11nr" runat="server" /></div>
  <div><input type="hidden" id="f2s2nr" runat="server" /></div>
  <div><input type="hidden" id="f2s3nr" runat="server" /></div>
  <div><input type="hidden" id="f2s4nr" runat="server" /></div>
  <div><input type="hidden" id="f2s5nr" runat="server" /></div>
  <div><input type="hidden" id="f2s6nr" runat="server" /></div>
  <div><input type="hidden" id="f2s7nr" runat="server" /></div>
  <div><input type="hidden" id="f2s8nr" runat="server" /></div>
  <div><input type="hidden" id="f2s9nr" runat="server" /></div>
  <div><input type="hidden" id="f2s10nr" runat="server" /></div>
  <div><input type="hidden" id="f2s11nr" runat="server" /></div>
  <div><input type="hidden" id="f3s2nr" runat="server" /></div>
  <div><input type="hidden" id="f3s3nr" runat="server" /></div>
  <div><input type="hidden" id="f3s4nr" runat="server" /></div>
  <div><input type="hidden" id="f3s5nr" runat="server" /></div>
  <div><input type="hidden" id="f3s6nr" runat="server" /></div>
  <div><input type="hidden" id="f3s7nr" runat="server" /></div>
  <div><input type="hidden" id="f3s8nr" runat="server" /></div>
  <div><input type="hidden" id="f3s9nr" runat="server" /></div>
  <div><input type="hidden" id="f3s10nr" runat="server" /></div>
  <div><input type="hidden" id="f3s11nr" runat="server" /></div>
  <div><input type="hidden" id="f4s2nr" runat="server" /></div>
  <div><input type="hidden" id="f4s3nr" runat="server" /></div>
  <div><input type="hidden" id="f4s4nr" runat="server" /></div>
  <div><input type="hidden" id="f4s5nr" runat="server" /></div>
  <div><input type="hidden" id="f4s6nr" runat="server" /></div>
  <div><input type="hidden" id="f4s7nr" runat="server" /></div>
  <div><input type="hidden" id="f4s8nr" runat="server" /></div>
  <div><input type="hidden" id="f4s9nr" runat="server" /></div>
  <div><input type="hidden" id="f4s10nr" runat="server" /></div>
  <div><input type="hidden" id="f4s11nr" runat="server" /></div>
  <div><input type="hidden" id="f5s2nr" runat="server" /></div>
  <div><input type="hidden" id="f5s3nr" runat="server" /></div>
  <div><input type="hidden" id="f5s4nr" runat="server" /></div>
  <div><input type="hidden" id="f5s5nr" runat="server" /></div>
  <div><input type="hidden" id="f5s6nr" runat="server" /></div>
  <div><input type="hidden" id="f5s7nr" runat="server" /></div>
  <div><input type="hidden" id="f5s8nr" runat="server" /></div>
  <div><input type="hidden" id="f5s9nr" runat="server" /></div>
  <div><input type="hidden" id="f5s10nr" runat="server" /></div>
  <div><input type="hidden" id="f5s11nr" runat="server" /></div>
  <div><input type="hidden" id="f6s2nr" runat="server" /></div>
  <div><input type="hidden" id="f6s3nr" runat="server" /></div>
  <div><input type="hidden" id="f6s4nr" runat="server" /></div>
  <div><input type="hidden" id="f6s5nr" runat="server" /></div>
  <div><input type="hidden" id="f6s6nr" runat="server" /></div>
  <div><input type="hidden" id="f6s7nr" runat="server" /></div>
  <div><input type="hidden" id="f6s8nr" runat="server" /></div>
  <div><input type="hidden" id="f6s9nr" runat="server" /></div>
  <div><input type="hidden" id="f6s10nr" runat="server" /></div>
  <div><input type="hidden" id="f6s11nr" runat="server" /></div>
  <div><input type="hidden" id="f7s2nr" runat="server" /></div>
  <div><input type="hidden" id="f7s3nr" runat="server" /></div>
  <div><input type="hidden" id="f7s4nr" runat="server" /></div>
  <div><input type="hidden" id="f7s5nr" runat="server" /></div>
  <div><input type="hidden" id="f7s6nr" runat="server" /></div>
  <div><input type="hidden" id="f7s7nr" runat="server" /></div>
  <div><input type="hidden" id="f7s8nr" runat="server" /></div>
  <div><input type="hidden" id="f7s9nr" runat="server" /></div>
  <div><input type="hidden" id="f7s10nr" runat="server" /></div>
  <div><input type="hidden" id="f7s11nr" runat="server" /></div>
  <div><input type="hidden" id="f8s2nr" runat="server" /></div>
  <div><input type="hidden" id="f8s3nr" runat="server" /></div>
  <div><input type="hidden" id="f8s4nr" runat="server" /></div>
  <div><input type="hidden" id="f8s5nr" runat="server" /></div>
  <div><input type="hidden" id="f8s6nr" runat="server" /></div>
  <div><input type="hidden" id="f8s7nr" runat="server" /></div>
  <div><input type="hidden" id="f8s8nr" runat="server" /></div>
  <div><input type="hidden" id="f8s9nr" runat="server" /></div>
  <div><input type="hidden" id="f8s10nr" runat="server" /></div>
  <div><input type="hidden" id="f8s11nr" runat="server" /></div>
  <div><input type="hidden" id="f9s2nr" runat="server" /></div>
  <div><input type="hidden" id="f9s3nr" runat="server" /></div>
  <div><input type="hidden" id="f9s4nr" runat="server" /></div>
  <div><input type="hidden" id="f9s5nr" runat="server" /></div>
  <div><input type="hidden" id="f9s6nr" runat="server" /></div>
  <div><input type="hidden" id="f9s7nr" runat="server" /></div>
  <div><input type="hidden" id="f9s8nr" runat="server" /></div>
</div>
