' Declares an empty class in the AlroNex namespace, adding no members or behavior.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Namespace AlroNex
Public Class frmNewRootPathNotExists


End Class
End Namespace
