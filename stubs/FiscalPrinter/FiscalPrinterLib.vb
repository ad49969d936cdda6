' Stand-in for FiscalPrinterLib, the type library of the Hasar fiscal printer ActiveX (a device
' driver that no registry serves): the enumerations whose members the program names.

Namespace FiscalPrinterLib

    ''' <summary>The printer models; the program names each of them two ways.</summary>
    Public Enum ModelosDeImpresoras
        MODELO_P320 = 1
        MODELO_P330 = 2
        P320 = MODELO_P320
        P330 = MODELO_P330
    End Enum

    Public Enum TiposDeDocumento
        SinCalificador = 0
        Cuit = 1
        DNI = 2
    End Enum

    Public Enum TiposDeResponsabilidades
        ResponsableInscripto = 1
        ResponsableNOInscripto = 2
        Exento = 3
        ConsumidorFinal = 4
        Monotributo = 5
    End Enum

    ''' <summary>Fiscal documents, opened with AbrirComprobanteFiscal.</summary>
    Public Enum DocumentosFiscales
        FacturaA = 1
        FacturaB = 2
        NotaDebitoA = 3
        NotaDebitoB = 4
    End Enum

    ''' <summary>Non-fiscal homologated documents, opened with AbrirDNFH.</summary>
    Public Enum DocumentosNoFiscales
        NotaCreditoA = 1
        NotaCreditoB = 2
    End Enum

End Namespace
