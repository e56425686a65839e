// Client script of the Theatre Reception page: arrival (IN), revert with a reason, and the doctor picker.
function RowValue(row, name) {
    return row.find('[id*="' + name + '"]').val();
}

function RefreshOnSuccess(result) {
    if (result.Flag === 'Success') {
        $('input[id$="btnSearch"]').click();
    } else {
        alert(result.Flag);
    }
}

function ConfirmApproval(button) {
    var row = $(button).closest('tr');
    var theatre = RowValue(row, 'ddltheatre');
    if (theatre === '0') {
        alert('Please select the theatre.');
        return;
    }
    if (!confirm('Mark this patient as arrived?')) {
        return;
    }
    PageMethods.MarkPatient([{
        PT_NO: RowValue(row, 'hidPtno'), TB_SLNO: RowValue(row, 'hidTBSLNO'), IP_NO: RowValue(row, 'hidIPNO'), TH_CODE: theatre
    }], RefreshOnSuccess);
}

function ConfirmRevert(button) {
    var row = $(button).closest('tr');
    var reason = $('textarea[id$="txtRevertReason"]').val('');
    $('div[id$="DivRevert"]').dialog({
        modal: true,
        width: 400,
        close: function () { $(this).dialog('destroy'); },
        buttons: {
            OK: function () {
                var text = $.trim(reason.val());
                if (text === '') {
                    alert('Please enter the reason.');
                    return;
                }
                $('input[id$="hdnRevertRemarks"]').val(text);
                $(this).dialog('close');
                PageMethods.RevertPatient([{ TB_SLNO: RowValue(row, 'hidTBSLNO'), PT_NO: RowValue(row, 'hidPtno'), REASON: text }], RefreshOnSuccess);
            },
            Cancel: function () { $(this).dialog('close'); }
        }
    });
}

function BindDoctorPicker() {
    var doctorCode = $('input[id$="hiddocode"]');
    $('input[id$="txtSurgon"]').autocomplete({
        source: function (request, response) {
            PageMethods.GetDoctorList(request.term, function (doctors) {
                response($.map(doctors, function (doctor) {
                    return { label: doctor.DOC_NAME, value: doctor.DOC_NAME, code: doctor.DOCODE };
                }));
            });
        },
        select: function (event, ui) { doctorCode.val(ui.item.code); }
    }).on('input', function () { doctorCode.val(''); });
}

Sys.Application.add_load(BindDoctorPicker);
