''' <summary>
''' The report preview window: RptView shows the report that the caller sets as its
''' ReportSource. The caller sets the caption.
''' </summary>
Public Class FrmRptView

End Class
