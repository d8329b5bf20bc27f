' Reloads the tactic tree, through Load_Tree("TACTIC_DATE"), of the last-opened
' Ejecutar_Estrategia form only; when no such form is open it does nothing.
Partial Module Util_Functions
    Public Sub REFRES_TACTIC_TREE()

        Dim indexForm As Integer
        For indexForm = My.Application.OpenForms.Count - 1 To 0 Step -1

            If My.Application.OpenForms.Item(indexForm).Name = "Ejecutar_Estrategia" Then

                Dim Ejecutar As Ejecutar_Estrategia = CType(My.Application.OpenForms.Item(indexForm), Ejecutar_Estrategia)

                Ejecutar.Load_Tree("TACTIC_DATE")

                Exit Sub


            End If

        Next

    End Sub
End Module
