''' <summary>
''' The property-grid object of frmDMSControlPanel. Customer (clsMain.vb) already holds DMS_Path with
''' the folder editor that ObjectForm.gs_Dialog = "DMS" selects, so clsDMS is that class.
''' </summary>
Public Class clsDMS
    Inherits Customer
End Class
