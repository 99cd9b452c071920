Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor

    ' Table of the canteen terminals.
    Private Const TablaTerminales As String = "Terminales"

    ' SDK libraries registered with regsvr32 in a 64-bit process, from the program's folder.
    Private Const dllZkemkeeper As String = "zkemkeeper.dll"
    Private Const dllZkemsdk As String = "zkemsdk.dll"

    ' Folder of the program, ending in a backslash, where the SDK libraries are installed.
    Private Function rutaMDBs() As String
        Return My.Application.Info.DirectoryPath.TrimEnd("\"c) & "\"
    End Function

    ' Drivers a terminal can have (column DriverSeleccionado): Nimo (black and white) goes through
    ' ZK_BYN, Time (colour) through ZK_TFT and the iFace 700 through ZK_IFA.
    Private Const ZK_Bio_Nimo As String = "ZK_Bio_Nimo"
    Private Const ZK_Bio_Time As String = "ZK_Bio_Time"
    Private Const ZK_Bio_Metrico_IFace700 As String = "ZK_Bio_Metrico_IFace700"

End Class
End Namespace
