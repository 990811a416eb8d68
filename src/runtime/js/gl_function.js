/* Helpers called by the generated pages. */
function $$(id) { return document.getElementById(id); }
function autoSize(img, w, h) { resizeimg(img, w, h); }
function resizeimg(img, w, h) {
  var i = new Image(); i.src = img.src;
  if (!i.width || !i.height) return;
  var r = Math.min(w / i.width, h / i.height, 1);
  img.width = Math.round(i.width * r); img.height = Math.round(i.height * r);
}
function setFocus(id) { var e = $$(id); if (e) e.select(); }
function keyDown() { var e = window.event; if (e && e.keyCode == 13 && e.srcElement && e.srcElement.tagName != 'TEXTAREA') e.keyCode = 9; }
function isInteger(s) { return /^-?\d+$/.test(s); }
function isDateTime(s) { return /^\d{4}-\d{1,2}-\d{1,2}$/.test(s) && !isNaN(Date.parse(s.replace(/-/g, '/'))); }
function isDateLongTime(s) { return /^\d{4}-\d{1,2}-\d{1,2}( \d{1,2}:\d{1,2}(:\d{1,2})?)?$/.test(s); }
function ismail(s) { return /^[\w.+-]+@[\w-]+(\.[\w-]+)+$/.test(s); }
function IsURL(s) { return /^(https?|ftp):\/\/[^\s]+$/i.test(s); }
function isBank(s) { return /^\d{12,19}$/.test(s.replace(/\s/g, '')); }
function MM_preloadImages() {
  var d = document; if (!d.MM_p) d.MM_p = [];
  for (var i = 0; i < arguments.length; i++) { var m = new Image(); m.src = arguments[i]; d.MM_p.push(m); }
}
function set_style_now_link(id, css) {
  var a = $$(id); if (a && a.href && location.href.indexOf(a.href) == 0) a.className = css;
}
function gl_setTab(p, n, k) {
  for (var i = 0; i <= n; i++) {
    var c = $$(p + '_caption_' + i), b = $$(p + '_content_' + i);
    if (c) c.className = p + '_' + i + (i == k ? '_caption_now' : '_caption_normal');
    if (b) b.style.display = i == k ? 'block' : 'none';
  }
}
function gl_setTabSelect(p, k) { var a = $$(p + '_caption_' + k); a = a && a.getElementsByTagName('a')[0]; if (a) location.href = a.href; }
function gl_setTabNowUrl(p, n) {
  for (var i = 0; i <= n; i++) {
    var c = $$(p + '_caption_' + i), a = c && c.getElementsByTagName('a')[0];
    if (a && location.href == a.href) { gl_setTab(p, n, i); return; }
  }
}
