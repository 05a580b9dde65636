''' <summary>
''' Report viewer window. Callers set CrystalReportViewer1.ReportSource and call ShowDialog;
''' frmReporteador uses the default instance.
''' </summary>
Public Class frmVisorDeReportes

End Class
