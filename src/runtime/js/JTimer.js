/* Date picker used as onclick="JTC.setday(this)": asks for a date and writes yyyy-mm-dd. */
var JTC = {
  setday: function (box) {
    var d = new Date(), p = function (n) { return (n < 10 ? '0' : '') + n; };
    var v = prompt('Date (yyyy-mm-dd):', box.value || d.getFullYear() + '-' + p(d.getMonth() + 1) + '-' + p(d.getDate()));
    if (v != null && /^\d{4}-\d{1,2}-\d{1,2}$/.test(v)) box.value = v;
  }
};
