Module USR_Enumeraciones

    ''' <summary>
    ''' Where the program runs, as KRN_TS.DevolverEntornoTS tells it.
    ''' </summary>
    Public Enum ENTORNOS_EJECUCION
        ESCRITORIO_NORMAL = 1
        TERMINAL_SERVISES = 2
    End Enum

    ''' <summary>
    ''' Values of Reportes.RPT_ModoImpresion: 1 shows the report in its viewer, as a dialog.
    ''' </summary>
    Public Enum ModoDeImpresion
        Dialogo = 1
    End Enum

    ''' <summary>
    ''' Values of Reportes.RPT_ModoImpresion: 3 prints through the report engine itself, with no
    ''' viewer, and exports the PDF first when RPT_ViaPDF is set.
    ''' </summary>
    Public Enum ModoImpresion
        ImpresionRPT = 3
    End Enum

End Module
