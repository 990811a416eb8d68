/* DD_belatedPNG.fix(selector): PNG transparency for IE6 through the AlphaImageLoader filter; other browsers do nothing. */
var DD_belatedPNG = {
  fix: function (sel) {
    if (!/MSIE 6/.test(navigator.userAgent) || !document.all) return;
    var all = sel == '*' ? document.all : document.querySelectorAll ? document.querySelectorAll(sel) : [];
    for (var i = 0; i < all.length; i++) {
      var e = all[i], s = e.tagName == 'IMG' ? e.src : (e.currentStyle.backgroundImage.match(/url\("?(.*?\.png)"?\)/i) || [])[1];
      if (!s || !/\.png$/i.test(s)) continue;
      e.style.filter = "progid:DXImageTransform.Microsoft.AlphaImageLoader(src='" + s + "',sizingMethod='" + (e.tagName == 'IMG' ? 'image' : 'crop') + "')";
      if (e.tagName == 'IMG') { e.style.width = e.width + 'px'; e.style.height = e.height + 'px'; e.src = 'images/blank.gif'; } else e.style.backgroundImage = 'none';
    }
  }
};
