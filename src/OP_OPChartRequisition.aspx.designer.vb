Partial Public Class OP_OPChartRequisition

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divLoadMessage control.
    '''</summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''txtuser control.
    '''</summary>
    Protected WithEvents txtuser As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtMsgDate control.
    '''</summary>
    Protected WithEvents txtMsgDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtOutlet control.
    '''</summary>
    Protected WithEvents txtOutlet As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidOutCode control.
    '''</summary>
    Protected WithEvents hidOutCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''RptAddItems control.
    '''</summary>
    Protected WithEvents RptAddItems As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''hdnMode control.
    '''</summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hfmhcode control.
    '''</summary>
    Protected WithEvents hfmhcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hfPatientID control.
    '''</summary>
    Protected WithEvents hfPatientID As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''btnChartLoad control.
    '''</summary>
    Protected WithEvents btnChartLoad As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnchart control.
    '''</summary>
    Protected WithEvents btnchart As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''rptChartoutDet control.
    '''</summary>
    Protected WithEvents rptChartoutDet As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''DivChartoutDet control.
    '''</summary>
    Protected WithEvents DivChartoutDet As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnDel control.
    '''</summary>
    Protected WithEvents btnDel As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnDelClint control.
    '''</summary>
    Protected WithEvents btnDelClint As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected WithEvents btnSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnclose control.
    '''</summary>
    Protected WithEvents btnclose As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnPtFill control.
    '''</summary>
    Protected WithEvents btnPtFill As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''lblWarningMessage control.
    '''</summary>
    Protected WithEvents lblWarningMessage As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''updMessage control.
    '''</summary>
    Protected WithEvents updMessage As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''DischargeRequest control.
    '''</summary>
    Protected WithEvents DischargeRequest As Global.System.Web.UI.HtmlControls.HtmlForm

End Class
