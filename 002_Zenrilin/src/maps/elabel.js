// Stand-in for ELabel, the map overlay library the station pages load: a text label (HTML,
// styled by a CSS class) placed at a point of a GMap2 map. Only what the pages call.
function ELabel(point, html, classname) {
  this.point = point;
  this.html = html;
  this.classname = classname;
}
ELabel.prototype = new GOverlay();
ELabel.prototype.initialize = function (map) {
  var div = document.createElement("div");
  div.style.position = "absolute";
  div.className = this.classname;
  div.innerHTML = this.html;
  map.getPane(G_MAP_FLOAT_SHADOW_PANE).appendChild(div);
  this.map = map;
  this.div = div;
};
ELabel.prototype.remove = function () { this.div.parentNode.removeChild(this.div); };
ELabel.prototype.copy = function () { return new ELabel(this.point, this.html, this.classname); };
ELabel.prototype.redraw = function (force) {
  var p = this.map.fromLatLngToDivPixel(this.point);
  this.div.style.left = (this.centred ? p.x - this.div.offsetWidth / 2 : p.x) + "px";
  this.div.style.top = p.y + "px";
};
// Centres the label horizontally on its point.
ELabel.prototype.center = function () {
  this.centred = true;
  if (this.div) this.redraw(true);
};
