/* $(sel).bgiframe(): puts an empty iframe behind the element so that it covers select boxes in old IE. */
(function ($) {
  $.fn.bgiframe = function () {
    return this.each(function () {
      if ($('> iframe.bgiframe', this).length) return;
      $(this).prepend('<iframe class="bgiframe" frameborder="0" tabindex="-1" src="javascript:false;" style="position:absolute;top:0;left:0;z-index:-1;width:100%;height:100%;filter:alpha(opacity=0);"></iframe>');
    });
  };
})(jQuery);
