' Stamps a four-line tax notice in dark gray Helvetica Bold onto a PDF and replaces the file in
' place. The first page is imported into a new document written to the same path plus ".bk", the
' notice is drawn over it, and on success the original is deleted and the copy renamed to the
' original's name. Failures remove the partial copy and are reported through PROCESAR_ERROR, and
' the function returns False.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Threading

Module KRN_PDF

    Public Function INSERTAR_TEXTO_PDF_LEY_27618(ArchivoPDF As String) As Boolean
        Try
            Dim FuenteTabla As BaseFont
            Dim ContenidoPDF As PdfContentByte
            Dim DocumentoPDF As Document
            Dim WriterPDF As PdfWriter
            Dim PDFOriginal As PdfReader
            Dim InputDocumento As FileStream
            ' Temporary output beside the input, for example a.pdf becomes a.pdf.bk.
            Dim strNombreSalidaPDF As String = ArchivoPDF & ".bk"
            Dim TamanioPDF As Rectangle
            Dim PDFPagina As PdfImportedPage
            Dim Texto1, Texto2, Texto3, Texto4 As String

            Try
            PDFOriginal = New PdfReader(ArchivoPDF)
            ' The new document takes the first page's size including rotation; only that page is
            ' imported below, so the result holds one page.
            TamanioPDF = PDFOriginal.GetPageSizeWithRotation(1)
            DocumentoPDF = New Document(TamanioPDF)
            InputDocumento = New FileStream(strNombreSalidaPDF, FileMode.Create, FileAccess.Write)
            WriterPDF = PdfWriter.GetInstance(DocumentoPDF, InputDocumento)
            DocumentoPDF.Open()
            ContenidoPDF = WriterPDF.DirectContent
            ' The imported page is painted first, so the notice is drawn on top of it.
            PDFPagina = WriterPDF.GetImportedPage(PDFOriginal, 1)
            ContenidoPDF.AddTemplate(PDFPagina, 0, 0)
            ' CP1252 covers the accented letters in the notice; the font is referenced, not
            ' embedded.
            FuenteTabla = BaseFont.CreateFont(BaseFont.HELVETICA_BOLD, BaseFont.CP1252, BaseFont.NOT_EMBEDDED)
            ContenidoPDF.SetColorFill(BaseColor.DarkGray)
            ContenidoPDF.SetFontAndSize(FuenteTabla, 8)
            ContenidoPDF.BeginText()
            Texto1 = "El crédito fiscal discriminado en el presente comprobante,"
            Texto2 = "sólo podrá ser computado a efectos del Régimen"
            Texto3 = "de Sostenimiento e Inclusión Fiscal para Pequeños Contribuyentes"
            Texto4 = "de la Ley Nº 27.618"
            ' Lines are placed 10 points apart at x 160, with Texto1 highest at y 140 and Texto4
            ' lowest at y 110, because PDF y coordinates grow upward.
            ContenidoPDF.ShowTextAligned(Element.ALIGN_JUSTIFIED, Texto4, 160, 110, 0)
            ContenidoPDF.ShowTextAligned(Element.ALIGN_JUSTIFIED, Texto3, 160, 120, 0)
            ContenidoPDF.ShowTextAligned(Element.ALIGN_JUSTIFIED, Texto2, 160, 130, 0)
            ContenidoPDF.ShowTextAligned(Element.ALIGN_JUSTIFIED, Texto1, 160, 140, 0)
            ContenidoPDF.EndText()
            DocumentoPDF.Close()
            InputDocumento.Close()
            WriterPDF.Close()
            PDFOriginal.Close()
            Catch
                If InputDocumento IsNot Nothing Then InputDocumento.Close()
                If PDFOriginal IsNot Nothing Then PDFOriginal.Close()
                If File.Exists(strNombreSalidaPDF) Then File.Delete(strNombreSalidaPDF)
                Throw
            End Try
            If File.Exists(ArchivoPDF) Then
                File.Delete(ArchivoPDF)
                System.Threading.Thread.Sleep(1500)
                ' RenameFile takes only a file name, so the copy stays in its folder and receives
                ' the original's name.
                My.Computer.FileSystem.RenameFile(strNombreSalidaPDF, IO.Path.GetFileName(ArchivoPDF))
            End If
            INSERTAR_TEXTO_PDF_LEY_27618 = True
        Catch
            PROCESAR_ERROR("INSERTAR_TEXTO_PDF_LEY_27618", Err.Number, Err.Description, True, False)
            Err.Clear()
            INSERTAR_TEXTO_PDF_LEY_27618 = False
        End Try
    End Function

End Module
