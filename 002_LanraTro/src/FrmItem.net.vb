''' <summary>
''' Holds the state of one form entry in a single private structure and exposes each value as a pair
''' of same-named members: a parameterless Function that reads it and a one-argument Sub that writes
''' it, so the number of arguments picks the overload. FrmItems.Add fills Caption, Index, IndexForm
''' and LLamado when it creates an entry; the other values stay at their defaults (Nothing, 0 or
''' False) until they are set.
''' </summary>
Public Class FrmItem

    Private Structure FORM_STRUCT
        Public msNombre As String
        Public mlIndexForm As Long
        Public mlIndex As Long
        Public miIndexControl As Integer
        Public miIndexAdd As Integer
        Public msCadenaDevuelta As String
        Public mbLLamado As Boolean
        Public miIndexCadenaDevuelta As Integer
        Public mlPosAdo As Long
        Public mbEditando As Boolean
    End Structure

    ''' <summary>
    ''' Members are read and written straight through this field, so changes land in the stored
    ''' structure; copying it to a local variable first would lose writes, since a Structure is
    ''' copied by value.
    ''' </summary>
    Private mFormStruct As FORM_STRUCT


    ''' <summary>
    ''' If the read ever reaches the Catch, the caller gets "?" instead of the stored name; before
    ''' any set, the result is Nothing.
    ''' </summary>
    Public Function Caption() As String
        Try
            Caption = mFormStruct.msNombre
        Catch
            Caption = "?"
        End Try
    End Function

    Public Sub Caption(ByVal sNewValue As String)
        Try
            mFormStruct.msNombre = sNewValue
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' On failure this returns the default 0, because the Catch assigns nothing; the other numeric
    ''' and Boolean getters below behave the same way.
    ''' </summary>
    Public Function Index() As Long
        Try
            Index = mFormStruct.mlIndex
        Catch
        End Try
    End Function

    Public Sub Index(ByVal lNewValue As Long)
        Try
            mFormStruct.mlIndex = lNewValue
        Catch
        End Try
    End Sub

    Public Function IndexForm() As Long
        Try
            IndexForm = mFormStruct.mlIndexForm
        Catch
        End Try
    End Function

    Public Sub IndexForm(ByVal sNewValue As Long)
        Try
            mFormStruct.mlIndexForm = sNewValue
        Catch
        End Try
    End Sub

    Public Function IndexControl() As Integer
        Try
            IndexControl = mFormStruct.miIndexControl
        Catch
        End Try
    End Function

    Public Sub IndexControl(ByVal sNewValue As Integer)
        Try
            mFormStruct.miIndexControl = sNewValue
        Catch
        End Try
    End Sub

    Public Function IndexAdd() As Integer
        Try
            IndexAdd = mFormStruct.miIndexAdd
        Catch
        End Try
    End Function

    Public Sub IndexAdd(ByVal sNewValue As Integer)
        Try
            mFormStruct.miIndexAdd = sNewValue
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Like Caption, this falls back to "?" in the Catch; before any set, it returns Nothing.
    ''' </summary>
    Public Function CadenaDevuelta() As String
        Try
            CadenaDevuelta = mFormStruct.msCadenaDevuelta
        Catch
            CadenaDevuelta = "?"
        End Try
    End Function

    Public Sub CadenaDevuelta(ByVal sNewValue As String)
        Try
            mFormStruct.msCadenaDevuelta = sNewValue
        Catch
        End Try
    End Sub

    Public Function LLamado() As Boolean
        Try
            LLamado = mFormStruct.mbLLamado
        Catch
        End Try
    End Function

    Public Sub LLamado(ByVal sNewValue As Boolean)
        Try
            mFormStruct.mbLLamado = sNewValue
        Catch
        End Try
    End Sub

    Public Function IndexCadenaDevuelta() As Integer
        Try
            IndexCadenaDevuelta = mFormStruct.miIndexCadenaDevuelta
        Catch
        End Try
    End Function

    Public Sub IndexCadenaDevuelta(ByVal sNewValue As Integer)
        Try
            mFormStruct.miIndexCadenaDevuelta = sNewValue
        Catch
        End Try
    End Sub

    Public Function PosAdo() As Long
        Try
            PosAdo = mFormStruct.mlPosAdo
        Catch
        End Try
    End Function

    Public Sub PosAdo(ByVal sNewValue As Long)
        Try
            mFormStruct.mlPosAdo = sNewValue
        Catch
        End Try
    End Sub


    Public Function Editando() As Boolean
        Try
            Editando = mFormStruct.mbEditando
        Catch
        End Try
    End Function

    Public Sub Editando(ByVal sNewValue As Boolean)
        Try
            mFormStruct.mbEditando = sNewValue
        Catch
        End Try
    End Sub

End Class
