' ESQUELETO - a completar
Module modIntegracao
    Public Function VerificaLote(ByVal periodos As Integer(), ByVal faturamento As Boolean, ByVal x As Boolean) As Boolean
    End Function
    Public Sub EstornarFatura(ByVal idFatura As Integer)
    End Sub
    Public Sub EstornarRecebimento(ByVal idFatura As Integer, ByVal idParcela As Integer, ByVal idSubParcela As Integer)
    End Sub
    Public Function EstornarRecebimento(ByVal idFatura As Integer, ByVal idParcela As Integer) As Boolean
    End Function
    Public Function EstornarContasReceber(ByVal idFatura As Integer) As Boolean
    End Function
    Public Function EstornarContasPagar(ByVal idFatura As Integer) As Boolean
    End Function
    Public Function ExportarFaturamentoFinanceiro(ByVal idFatura As Integer) As Boolean
    End Function
    Public Function ExportarBaixaFinanceiro(ByVal idFatura As Integer, ByVal idParcela As Integer) As Boolean
    End Function
End Module
