/* $(sel).scrollFollow({offset}): keeps the element at the same place in the window while the page scrolls. */
(function ($) {
  $.fn.scrollFollow = function (o) {
    o = $.extend({ offset: 0, speed: 500 }, o);
    return this.each(function () {
      var e = $(this), top = parseInt(e.css('top'), 10) || 0;
      e.css('position', 'absolute');
      $(window).scroll(function () { e.stop().animate({ top: $(window).scrollTop() + top + o.offset }, o.speed); });
    });
  };
})(jQuery);
