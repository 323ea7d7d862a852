Module startBud
    ''' <summary>
    ''' This is the single form instance. PesBudget closes itself through this variable.
    ''' </summary>
    Public Budgets As New Budget.PesBudget   ' une variable simple (non typée “WithEvents”) Budget
    Sub main(ByVal CmdArgs() As String)
        Budgets.ShowDialog()
        Budgets.Dispose()
    End Sub
End Module
