// Stand-in for the date picker script that the larger program serves at ~/Scripts/jsDate.js,
// which is not part of this project. NewCal(id, format) opens a month calendar by the box,
// with previous and next month; picking a day writes it as dd/mm/yyyy into the box and fires
// the box's change event. Only the dd/mm/yyyy format is written.
function NewCal(id, format) {
    var box = document.getElementById(id) || document.querySelector('[id$="' + id + '"]');
    if (!box) return;
    var old = document.getElementById('NewCalPopup');
    if (old) old.parentNode.removeChild(old);
    var parts = /^(\d{2})\/(\d{2})\/(\d{4})$/.exec(box.value);
    var shown = parts ? new Date(+parts[3], parts[2] - 1, 1) : new Date();
    shown.setDate(1);
    var popup = document.createElement('div');
    popup.id = 'NewCalPopup';
    var rect = box.getBoundingClientRect();
    popup.style.cssText = 'position:absolute;z-index:1000;background:#fff;border:1px solid #888;padding:4px;font:12px sans-serif;' +
        'left:' + (rect.left + window.pageXOffset) + 'px;top:' + (rect.bottom + window.pageYOffset) + 'px';
    document.body.appendChild(popup);
    function pad(n) { return (n < 10 ? '0' : '') + n; }
    function cell(text, onclick) {
        var td = document.createElement('td');
        td.textContent = text;
        td.style.cssText = 'padding:2px 4px;text-align:center;' + (onclick ? 'cursor:pointer' : '');
        if (onclick) td.onclick = onclick;
        return td;
    }
    function draw() {
        popup.innerHTML = '';
        var table = document.createElement('table');
        var head = table.insertRow();
        head.appendChild(cell('<', function () { shown.setMonth(shown.getMonth() - 1); draw(); }));
        var title = cell(shown.toLocaleString('en-GB', { month: 'long', year: 'numeric' }));
        title.colSpan = 5;
        head.appendChild(title);
        head.appendChild(cell('>', function () { shown.setMonth(shown.getMonth() + 1); draw(); }));
        var names = table.insertRow();
        ['Mo', 'Tu', 'We', 'Th', 'Fr', 'Sa', 'Su'].forEach(function (n) { names.appendChild(cell(n)); });
        var year = shown.getFullYear(), month = shown.getMonth();
        var days = new Date(year, month + 1, 0).getDate();
        var row = table.insertRow();
        for (var i = 0; i < (shown.getDay() + 6) % 7; i++) row.appendChild(cell(''));
        for (var d = 1; d <= days; d++) {
            if (row.cells.length === 7) row = table.insertRow();
            row.appendChild(cell(d, (function (day) {
                return function () {
                    box.value = pad(day) + '/' + pad(month + 1) + '/' + year;
                    box.dispatchEvent(new Event('change', { bubbles: true }));
                    popup.parentNode.removeChild(popup);
                };
            })(d)));
        }
        popup.appendChild(table);
    }
    draw();
}
