''' <summary>
''' Keeps FrmItem entries in an ordered, 1-based Collection without keys, so entries are reached
''' only by position. Errors are swallowed: Add and Item return Nothing, and Delete does nothing.
''' </summary>
Public Class FrmItems

    Private mcolFormularios As New Collection

    Public Function Add(ByVal lIndex As Long, ByVal lIndiceFormulario As Long, ByVal sCaption As String) As LanraTro.FrmItem
        Dim objNewMember As New LanraTro.FrmItem
        Try
            With objNewMember
                .Caption(sCaption)
                .Index(lIndex)
                .IndexForm(lIndiceFormulario)
                .LLamado(False)
                ' Appends when the collection is empty or lIndex is one past the end; otherwise
                ' inserts so the entry ends at position lIndex. For example, with Count 3 and
                ' lIndex 2, it inserts after item 1, and items 2 and 3 move to 3 and 4. In a
                ' non-empty collection, an lIndex outside 1 to Count+1 makes Collection.Add throw,
                ' so Nothing is returned.
                If mcolFormularios.Count = 0 Or lIndex = mcolFormularios.Count + 1 Then
                    mcolFormularios.Add(objNewMember)
                Else
                    If lIndex = 1 Then
                        mcolFormularios.Add(objNewMember, , 1)
                    Else
                        mcolFormularios.Add(objNewMember, , , lIndex - 1)
                    End If
                End If
            End With
            Add = objNewMember
        Catch
            Add = Nothing
        End Try
    End Function

    Public Sub Delete(ByVal lIndex As Integer)
        Try
            mcolFormularios.Remove(lIndex)
        Catch
        End Try
    End Sub

    Public Function Item(ByVal lIndex As Integer) As LanraTro.FrmItem
        Try
            Return CType(mcolFormularios(lIndex), LanraTro.FrmItem)
        Catch
            Return Nothing
        End Try
    End Function


    Public Function Count() As Long
        Try
            Count = mcolFormularios.Count
        Catch
        End Try
    End Function

End Class
