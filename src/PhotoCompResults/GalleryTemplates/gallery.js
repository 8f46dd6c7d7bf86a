// Gallery page helpers: loads the next image ahead, and the arrow keys page back and forward.
function preload(src) {
    if (src.charAt(0) != '%') {
        new Image().src = src;
    }
}
document.onkeydown = function (e) {
    var key = (e || window.event).keyCode;
    var link = document.getElementById(key == 37 ? 'back' : key == 39 ? 'fwd' : key == 38 ? 'index' : '');
    if (link && link.className != 'hidden') {
        window.location.href = link.href;
    }
};
