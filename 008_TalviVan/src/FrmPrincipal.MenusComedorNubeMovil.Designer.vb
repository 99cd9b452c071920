Namespace TalviVan
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents HorariosComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IntegraciónComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TerminalesComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecalculoDeEventosComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AsistenciasToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ComedorToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AsistenciasToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ComedorToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents AdministracionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExtraerAsistenciasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tsDesdeTerminales As ToolStripMenuItem
    Friend WithEvents DesdeMemoriaUSBToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Registro As ToolStripMenuItem
    Friend WithEvents tsExtrae As ToolStripMenuItem
    Friend WithEvents tslFechaHora As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator

    Friend WithEvents AsistenciasManualesComedorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents tlsComedor_Reportes As ToolStripMenuItem
    Friend WithEvents tslConsultaasistencias As ToolStripMenuItem
    Friend WithEvents tslAsistenciasManuales As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents NubeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministraciónTerminalesNubeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExtracciónDeAsistenciasNubeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TerminalesMovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdministracionTerminalesMovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExtraccionAsistenciasMovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VisorEvidenciasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents IntegracionEmpleadosMovilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents TsslModoDesarrollo As ToolStripStatusLabel
    Friend WithEvents Tssl_DiasRestantesLicenciaNube As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_CambioHorarioAutomatizado As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
End Class
End Namespace
