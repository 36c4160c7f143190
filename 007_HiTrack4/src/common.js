// Script shared by the site's pages; a page takes it with <script src="/HiTrack_4/HiTrack_4_Web_PL/common.js">.

// Keeps a text box's text within max characters: what is typed or pasted past it is cut off.
// Called on key up, change and focus, so it lets the event go on.
function LimitTextBoxEntry(e, max) {
  var box = e.target || e.srcElement;
  if (box.value.length > max) box.value = box.value.substring(0, max);
  return true;
}
