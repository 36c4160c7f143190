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
