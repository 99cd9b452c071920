Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmNubeSeleccionTerminales
End Class
End Namespace
