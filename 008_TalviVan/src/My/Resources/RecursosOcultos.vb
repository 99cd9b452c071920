' Stand-in for the program's hidden string resources: the entries of the resource files
' (Resource, id, Resources_FrmPrincipal and the loose strings of Resources) that the code reads
' and whose data is not in the project. Each one is a read-only String.Empty; nothing is decoded
' and no text is put in their place. What depends on these strings is listed in the README.
Namespace My.Resources

    ''' <summary>
    ''' The class is NotInheritable and holds only Shared read-only properties, so callers read each
    ''' entry through the class name without creating an instance. Each value comes from its
    ''' initializer, and there is no setter, so no caller can change it.
    ''' </summary>
    Friend NotInheritable Class Resource
        Public Shared ReadOnly Property String000001 As String = String.Empty
        Public Shared ReadOnly Property String000007 As String = String.Empty
        Public Shared ReadOnly Property String000100 As String = String.Empty
        Public Shared ReadOnly Property String000101 As String = String.Empty
        Public Shared ReadOnly Property String000102 As String = String.Empty
        Public Shared ReadOnly Property String000104 As String = String.Empty
        Public Shared ReadOnly Property String000106 As String = String.Empty
        Public Shared ReadOnly Property String000107 As String = String.Empty
        Public Shared ReadOnly Property String000108 As String = String.Empty
        Public Shared ReadOnly Property String000109 As String = String.Empty
        Public Shared ReadOnly Property String000110 As String = String.Empty
        Public Shared ReadOnly Property String000113 As String = String.Empty
        Public Shared ReadOnly Property String000118 As String = String.Empty
        Public Shared ReadOnly Property String000120 As String = String.Empty
        Public Shared ReadOnly Property String000122 As String = String.Empty
        Public Shared ReadOnly Property String000123 As String = String.Empty
        Public Shared ReadOnly Property String000124 As String = String.Empty
    End Class

    ''' <summary>
    ''' Follows the same pattern as Resource, with Shared read-only properties read through the
    ''' class name. The class name is lower-case, so a reference to it must spell it exactly that
    ''' way.
    ''' </summary>
    Friend NotInheritable Class id
        Public Shared ReadOnly Property cnsFormatoNumero As String = String.Empty
        Public Shared ReadOnly Property cnsHorario As String = String.Empty
        Public Shared ReadOnly Property cnsIdHorarioPorHoras As String = String.Empty
        Public Shared ReadOnly Property cnsName As String = String.Empty
        Public Shared ReadOnly Property cnsNombre As String = String.Empty
        Public Shared ReadOnly Property cnsTOMPO As String = String.Empty
        Public Shared ReadOnly Property cnsTipo As String = String.Empty
        Public Shared ReadOnly Property cnsTipoHorario As String = String.Empty
    End Class

    ''' <summary>
    ''' Follows the same Shared read-only pattern.
    ''' </summary>
    Friend NotInheritable Class Resources_FrmPrincipal
        Public Shared ReadOnly Property tsmiAbrirVisor As String = String.Empty
        Public Shared ReadOnly Property tsmiAdminReportes As String = String.Empty
        Public Shared ReadOnly Property tsmiRefrescaReportes As String = String.Empty
        Public Shared ReadOnly Property tsmiVisorReportes As String = String.Empty
    End Class

    ''' <summary>
    ''' Members of a module are reachable without naming the module, so code can write
    ''' My.Resources.CapMensaje directly. HideModuleName also keeps the module's name out of
    ''' IntelliSense lists.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module RecursosOcultos
        Public ReadOnly Property CapMensaje As String = String.Empty
        Public ReadOnly Property MsgErrGetRegMovil As String = String.Empty
        Public ReadOnly Property MsgNoEmpresaSeleccionada As String = String.Empty
        Public ReadOnly Property MsgNoRegAtraerTerMovil As String = String.Empty
        Public ReadOnly Property MsgNoRegAtraerTerminales As String = String.Empty
        Public ReadOnly Property archivodeayuda_tempo As String = String.Empty
        Public ReadOnly Property mnuProcesos As String = String.Empty
        Public ReadOnly Property sTalviVan As String = String.Empty
        Public ReadOnly Property strActivar_MnuCheckUpdates As String = String.Empty
        Public ReadOnly Property strDesactivar_MnuCheckUpdates As String = String.Empty
        Public ReadOnly Property tsmiComandosTempo As String = String.Empty
        Public ReadOnly Property validadordeayuda_tempo As String = String.Empty
    End Module

End Namespace
