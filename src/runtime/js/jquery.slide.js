/* $(".JQ-slide").Slide({effect:"scroolX"|"scroolY"|"fade", speed, timer}): slideshow of .JQ-slide-content li
   with numbered .JQ-slide-nav li. */
(function ($) {
  $.fn.Slide = function (o) {
    o = $.extend({ effect: 'scroolX', speed: 'normal', timer: 3000 }, o);
    return this.each(function () {
      var box = $(this), ul = box.find('.JQ-slide-content'), li = ul.children('li'), nav = box.find('.JQ-slide-nav li'), n = li.length, i = 0, t;
      if (n < 2) return;
      var w = box.width(), h = box.height();
      box.css({ position: 'relative', overflow: 'hidden' }); ul.css({ position: 'absolute', left: 0, top: 0 });
      if (o.effect == 'scroolX') { ul.css('width', w * n); li.css({ 'float': 'left', width: w }); }
      function show(k) {
        i = (k + n) % n; nav.removeClass('on').eq(i).addClass('on');
        if (o.effect == 'fade') li.hide().eq(i).fadeIn(o.speed);
        else ul.stop().animate(o.effect == 'scroolY' ? { top: -h * i } : { left: -w * i }, o.speed);
      }
      function play() { t = setInterval(function () { show(i + 1); }, o.timer); }
      nav.mouseover(function () { clearInterval(t); show(nav.index(this)); }).mouseout(play);
      show(0); play();
    });
  };
})(jQuery);
