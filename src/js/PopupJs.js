// Client helpers of the billing pages: warnings, date picker defaults, the ReProduce column and the amount box.

// The server registers these calls before the page's body is parsed, so they wait for the page to be ready.
function ShowError(title, text) {
    $(function () {
        $('#divMessage').text(title + ' : ' + text).show();
    });
}

function dateload() {
    $.datepick.setDefaults({ dateFormat: 'dd/mm/yyyy' });
}

function HideReproduce() {
    $(function () {
        $('.ClsReproduceHead, .btnClass').hide();
    });
}

// onkeypress of an amount box: digits, one decimal point and the editing keys (no character code) pass.
function decimalnumbersOnly(box, event) {
    var key = event.charCode === undefined ? event.keyCode : event.charCode;
    if (key == 46) {
        return box.value.indexOf('.') < 0;
    }
    return key < 32 || (key >= 48 && key <= 57);
}
