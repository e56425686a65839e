Option Strict On
Option Explicit On


Partial Public Class Theatre_TheaterReception

    '''<summary>
    '''UpdateProgress1 control.
    '''</summary>
    Protected WithEvents UpdateProgress1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''BtnLoadHome control.
    '''</summary>
    Protected WithEvents BtnLoadHome As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''hidLabBackDays control.
    '''</summary>
    Protected WithEvents hidLabBackDays As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnshow control.
    '''</summary>
    Protected WithEvents btnshow As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''cmbWiseSelection control.
    '''</summary>
    Protected WithEvents cmbWiseSelection As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''txtID control.
    '''</summary>
    Protected WithEvents txtID As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidID control.
    '''</summary>
    Protected WithEvents hidID As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtPtName control.
    '''</summary>
    Protected WithEvents txtPtName As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtSurgon control.
    '''</summary>
    Protected WithEvents txtSurgon As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hiddocode control.
    '''</summary>
    Protected WithEvents hiddocode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''chkShowAll control.
    '''</summary>
    Protected WithEvents chkShowAll As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''btnSearch control.
    '''</summary>
    Protected WithEvents btnSearch As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''imgClear control.
    '''</summary>
    Protected WithEvents imgClear As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''rptBookingList control.
    '''</summary>
    Protected WithEvents rptBookingList As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''txtRevertReason control.
    '''</summary>
    Protected WithEvents txtRevertReason As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''hdnRevertRemarks control.
    '''</summary>
    Protected WithEvents hdnRevertRemarks As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''DivRevert control.
    '''</summary>
    Protected WithEvents DivRevert As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnRevertRight control.
    '''</summary>
    Protected WithEvents hdnRevertRight As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''DivRepeater control.
    '''</summary>
    Protected WithEvents DivRepeater As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnVip control.
    '''</summary>
    Protected WithEvents SpnVip As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnVVip control.
    '''</summary>
    Protected WithEvents SpnVVip As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnOp control.
    '''</summary>
    Protected WithEvents SpnOp As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SpnIp control.
    '''</summary>
    Protected WithEvents SpnIp As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''imgEmergency control.
    '''</summary>
    Protected WithEvents imgEmergency As Global.System.Web.UI.HtmlControls.HtmlImage

    '''<summary>
    '''SpnEmerg control.
    '''</summary>
    Protected WithEvents SpnEmerg As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hidFRMdt control.
    '''</summary>
    Protected WithEvents hidFRMdt As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidTOdt control.
    '''</summary>
    Protected WithEvents hidTOdt As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidfilter control.
    '''</summary>
    Protected WithEvents hidfilter As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnRefreshs control.
    '''</summary>
    Protected WithEvents btnRefreshs As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''UpdHome control.
    '''</summary>
    Protected WithEvents UpdHome As Global.System.Web.UI.UpdatePanel
End Class
