// Stand-in for the third-party date picker that the page calls; only NewCal(id, format) is here.
// It opens the browser's own date input beside the text box and writes the date picked or typed
// into it as dd/MM/yyyy. Mono puts the master's automatic id in front of client ids, so the box is
// the one whose id is the given id or ends with it.
function NewCal(id, format) {
    var box = document.getElementById(id) || document.querySelector('[id$="' + id + '"]');
    var picker = document.createElement('input');
    var parts = box.value.split('/');
    picker.type = 'date';
    if (parts.length === 3) picker.value = parts[2] + '-' + parts[1] + '-' + parts[0];
    picker.onchange = function () {
        var ymd = picker.value.split('-');
        if (ymd.length === 3) box.value = ymd[2] + '/' + ymd[1] + '/' + ymd[0];
    };
    picker.onblur = function () { picker.remove(); };
    box.parentNode.insertBefore(picker, box.nextSibling);
    picker.focus();
}
