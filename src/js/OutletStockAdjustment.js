// Browser side of Indent/OutletStockAdjustment.aspx: the functions that the page's controls and
// the scripts it registers (GenFunction.RunScript) call. jQuery is loaded before this file.

// Shows a message of the given kind ('Info', 'Warning', 'Error') in #div_userMsg.
function ShowError(kind, text) {
    $('#MsgToUserText').text(text);
    $('#div_userMsg').attr('data-kind', kind).show();
}

// The overlay that covers the page while a popup or panel is open.
function showOverLayDiv(id) {
    $('#overlay').attr('data-visible', 'true').attr('data-opener', id).show();
}

function hideOverLayDiv(id) {
    $('#overlay').attr('data-visible', 'false').removeAttr('data-opener').hide();
}

// Closes the batch popup.
function CloseDiv() {
    $('#divBatchDetails').hide();
    hideOverLayDiv('divBatchDetails');
}

// Closes the nill batch popup.
function RemNill() {
    $('#divNillBatchDetails').remove();
}

// Shows the adjustment history panel.
function History() {
    $('#divAdjHistory').css('display', '');
}

// Cancel button of a history row: on the user's yes, the row's serial goes to the server through
// MsgButton; the image button's own postback never goes.
function CallConfirm(button, event) {
    event.preventDefault();
    if (confirm('Cancel this stock adjustment?')) {
        $('#hdnSerial').val($(button).attr('data-slno'));
        $('#hdnActionState').val('CancelMasterEntry');
        $('#' + MsgButton.ClientID).click();
    }
    return false;
}

// Date picker for the box with the given id: the chosen day is written as dd/MM/yyyy.
function NewCal(id, format) {
    var box = $('#' + id);
    var picker = $('<input type="date" />').insertAfter(box);
    picker.on('change', function () {
        var parts = this.value.split('-');
        if (parts.length === 3) {
            box.val(parts[2] + '/' + parts[1] + '/' + parts[0]);
        }
        picker.remove();
    });
    picker.focus();
}

// Key filters of the number boxes: digits only, or a number with at most the given decimals.
function NumOnly(event) {
    var key = event.which || event.keyCode;
    return key < 32 || (key >= 48 && key <= 57);
}

function numOnly(event) {
    return NumOnly(event);
}

function validateFloatKeyPress(box, event, decimals) {
    var key = event.which || event.keyCode;
    if (key === 46) {
        return box.value.indexOf('.') < 0;
    }
    if (!NumOnly(event)) {
        return false;
    }
    var dot = box.value.indexOf('.');
    return decimals === undefined || decimals === '' || dot < 0 || box.selectionStart <= dot || box.value.length - dot <= Number(decimals);
}
