// Script shared by the site's pages; a page takes it with <script src="/HiTrack_4/HiTrack_4_Web_PL/common.js">
// (the pages with the Context header through Context.ascx).

// Keeps a text box's text within max characters: what is typed or pasted past it is cut off.
// Called on key up, change and focus, so it lets the event go on.
function LimitTextBoxEntry(e, max) {
  var box = e.target || e.srcElement;
  if (box.value.length > max) box.value = box.value.substring(0, max);
  return true;
}

// Shows or hides the current baby's file folder (FileFolder.ascx) and the file cabinet of state
// folders (FileCabinet.ascx) on the page: true shows, false hides.
function adjustFolderAndCabinetVisibility(folder, cabinet) {
  var i, f = document.querySelectorAll('.FileFolder'), c = document.querySelectorAll('.FileCabinet');
  for (i = 0; i < f.length; i++) f[i].style.display = folder ? '' : 'none';
  for (i = 0; i < c.length; i++) c[i].style.display = cabinet ? '' : 'none';
}

// Writes a cookie for the whole site, where the server writes its cookies (path /).
function setCookie(name, value) {
  document.cookie = name + '=' + encodeURIComponent(value) + '; path=/';
}

// Asks before a Delete button posts; Cancel keeps the item.
function ConfirmDeletion() {
  return confirm('Do you really want to delete the selected item?');
}

// Hide or show the facility group's contact entry (the div divFGContactInfo in FacilityGroup.ascx).
function HidedivFGContactInfo() {
  document.getElementById('divFGContactInfo').style.display = 'none';
}
function ShowdivFGContactInfo() {
  document.getElementById('divFGContactInfo').style.display = '';
}

// GroupBuilder: the pointer is on row index of one of its lists (grid); its label shows that
// item's explanation (an access right's, for instance), which the row carries hidden.
function InGroupRowOn(index, label, grid) {
  document.getElementById(label).innerHTML = document.getElementById(grid).rows[index].querySelector('.explanation').innerHTML;
}
function NotInGroupRowOn(index, label, grid) {
  InGroupRowOn(index, label, grid);
}

// On key press in a box of whole numbers (weight, days, weeks): only digits are typed; keys that
// type nothing (Enter, Backspace) go on.
function validatenum() {
  var c = event.which || event.keyCode;
  return c < 32 || (c >= 48 && c <= 57);
}

// A pop-up reaches an element of the page that opened it by window.opener.pageBrowser.object(id).
var pageBrowser = {
  object: function (id) { return document.getElementById(id); }
};

// The colour picker of a colour setting (ColorSetting.ascx, its button calls cp.show(button id)):
// a palette opens under the button; the picked colour becomes the button's colour and goes, as
// #RRGGBB, into the setting's hidden field (Hidden1 beside btnPopup), which the next post hands on.
var cp = {
  colors: ['#FFFFFF', '#FFFFC0', '#FFFF80', '#FFFF00', '#FFE0C0', '#FFC080', '#FFC0C0', '#FF8080', '#FF0000',
           '#C0FFC0', '#80FF80', '#00FF00', '#C0FFFF', '#80FFFF', '#00FFFF', '#C0C0FF', '#8080FF', '#0000FF',
           '#FFC0FF', '#FF80FF', '#FF00FF', '#F2E6D3', '#C0C0C0', '#808080'],
  show: function (id) {
    var b = document.getElementById(id), p = document.getElementById('cpPalette'), i, s;
    if (p) p.parentNode.removeChild(p);
    p = document.createElement('div');
    p.id = 'cpPalette';
    p.style.cssText = 'position:absolute; width:216px; padding:2px; background:#fff; border:1px solid #000';
    for (i = 0; i < cp.colors.length; i++) {
      s = document.createElement('span');
      s.title = cp.colors[i];
      s.style.cssText = 'display:inline-block; width:20px; height:20px; margin:2px; cursor:pointer; border:1px solid #888; background:' + s.title;
      s.onclick = function () {
        b.style.backgroundColor = this.title;
        document.getElementById(id.replace(/btnPopup$/, 'Hidden1')).value = this.title;
        p.parentNode.removeChild(p);
      };
      p.appendChild(s);
    }
    b.parentNode.appendChild(p);
  }
};
