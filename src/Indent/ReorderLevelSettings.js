// The client functions that the Reorder Level Settings page and its code-behind call.

// jQuery UI's date picker on the period, in the dd/MM/yyyy form that GenFunction.ConvertToDate reads.
function Datepicker() {
    $('#txtFromDate, #txtToDate').datepicker({ dateFormat: 'dd/mm/yy' });
}

// The input view: the period, the multipliers, the categories, Process and Set Reorder Level as 0.
function changeToPageLoadView() {
    $('#DivMainCont, #tblIssue, #BackButton, #btnSave').hide();
    $('.DLC, .btnHide, #btnLoad, #BtnSetRLevel').show();
}

// The results view: the header, the results table, Back and Save.
function ChagePageView() {
    $('.DLC, .btnHide, #btnLoad, #BtnSetRLevel').hide();
    $('#DivMainCont, #tblIssue, #BackButton, #btnSave').show();
}

function ShowError(kind, message) {
    $('<div/>').text(message).dialog({
        title: kind,
        modal: true,
        buttons: { OK: function () { $(this).dialog('close').remove(); } }
    });
}

// Runs before the postback of Set Reorder Level as 0: "0" in hidConfirm makes the server do nothing.
function SetConfirm() {
    $('#hidConfirm').val(confirm('Set the reorder levels of the items that did not sell in the period to 0?') ? '1' : '0');
}

function NumOnly(event) {
    var key = event.which || event.keyCode;
    return key < 32 || (key >= 48 && key <= 57);
}

function numDotOnly(event) {
    var key = event.which || event.keyCode;
    if (key === 46) {
        return (event.target || event.srcElement).value.indexOf('.') < 0;
    }
    return NumOnly(event);
}

function Validate(box) {
    if ($.trim(box.value) === '' || isNaN(box.value)) {
        ShowError('Warning', 'Enter a number');
    }
}

function setPageNation() {
    // The results table is one plain table with no pager, so there is nothing to set.
}

// ASP.NET AJAX calls pageLoad after every load, UpdatePanel postbacks included, when the footer row is new.
function pageLoad() {
    $('.clsDictList').autocomplete({
        source: function (request, response) {
            $.getJSON('MedicineCategory.ashx', { term: request.term }, function (rows) {
                response($.map(rows, function (row) { return { label: row.MCC_DESC, value: row.MCC_DESC, code: row.MC_CODE }; }));
            });
        },
        select: function (event, ui) {
            $(this).siblings('input[id$="hdnFooterMedCatCode"]').val(ui.item.code);
        },
        change: function (event, ui) {
            if (!ui.item) {
                $(this).siblings('input[id$="hdnFooterMedCatCode"]').val('');
            }
        }
    });
}

$(document).on('click', '#CloseButton', function () {
    window.close();
});
