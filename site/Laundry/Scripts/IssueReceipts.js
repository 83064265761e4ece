// Issue & Receipts list. Elements are found by the end of their id, which works whether the
// server prefixes client ids with "ctl00_" or not, and events are bound on the document so they
// still work after the UpdatePanel's partial refresh.

// Fits the list to the window below its top.
function resizeDiv() {
    var list = $('[id$=divRpt]');
    if (list.length) {
        list.css({ 'max-height': Math.max($(window).height() - list.offset().top - 10, 100) + 'px', 'overflow-y': 'auto' });
    }
}

// Sets the outlet type that the server filters by and runs the search.
function searchOutlet(type) {
    $('[id$=hdnOutlet]').val(type);
    $('[id$=btnSearch]').click();
}

function tellClickedDivTot() {
    searchOutlet('A');
}

$(document).on('change', '[id$=txtFRMdate]', function () { $('[id$=hidFrmDate]').val(this.value); });
$(document).on('change', '[id$=txtTOdate]', function () { $('[id$=hidToDate]').val(this.value); });
$(document).on('change', '[id$=cmbOutlet]', function () { $('[id$=hdnOutlet]').val(this.value); });
$(document).on('click', '.deptSub', function () { searchOutlet('D'); });
$(document).on('click', '.nsSub', function () { searchOutlet('N'); });
$(document).on('click', '.ttSub', function () { searchOutlet('T'); });
$(document).on('click', '.otSub', function () { searchOutlet('O'); });
$(window).on('resize', resizeDiv);
