/* AJAX helpers called by the generated pages. */
function ajaxRequest(method, url, data, done) {
  var x = window.XMLHttpRequest ? new XMLHttpRequest() : new ActiveXObject('Microsoft.XMLHTTP');
  x.onreadystatechange = function () { if (x.readyState == 4 && x.status == 200) done(x.responseText); };
  x.open(method, url, true);
  if (method == 'POST') x.setRequestHeader('Content-Type', 'application/x-www-form-urlencoded');
  x.send(data);
}
/* Shows a field of one record in span id; update '1' first adds one to it. */
function updateTableHits(id, update, table, field, where) {
  var q = 'ajax.asp?update=' + update + '&table=' + encodeURIComponent(table) + '&field=' + encodeURIComponent(field) + '&where=' + encodeURIComponent(where) + '&t=' + new Date().getTime();
  ajaxRequest('GET', q, null, function (t) { document.getElementById(id).innerHTML = t; });
}
/* Posts a form and passes the answer to done. */
function ajaxSubmit(form, done) {
  var d = [];
  for (var i = 0; i < form.elements.length; i++) {
    var e = form.elements[i];
    if (!e.name || ((e.type == 'checkbox' || e.type == 'radio') && !e.checked)) continue;
    d.push(encodeURIComponent(e.name) + '=' + encodeURIComponent(e.value));
  }
  ajaxRequest('POST', form.action || location.href, d.join('&'), done);
}
