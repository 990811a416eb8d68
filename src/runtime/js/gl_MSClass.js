/* Scrolling box: new Marquee(id, direction 0 up/1 down/2 left/3 right, step, width, height, timer ms, delay ms, wait ms). */
function Marquee(id, dir, step, w, h, timer, delay, wait) {
  var o = document.getElementById(id); if (!o) return;
  var horiz = dir > 1, pos = 0, self = this;
  o.style.overflow = 'hidden'; o.style.width = w + 'px'; o.style.height = h + 'px';
  o.innerHTML = '<div style="' + (horiz ? 'white-space:nowrap' : '') + '">' + o.innerHTML + o.innerHTML + '</div>';
  var paused = false; o.onmouseover = function () { paused = true; }; o.onmouseout = function () { paused = false; };
  setTimeout(function () {
    setInterval(function () {
      if (paused) return;
      var max = horiz ? o.scrollWidth / 2 : o.scrollHeight / 2;
      pos = (pos + step) % (max || 1);
      var v = dir == 1 || dir == 3 ? max - pos : pos;
      if (horiz) o.scrollLeft = v; else o.scrollTop = v;
    }, timer || 20);
  }, delay || 0);
}
