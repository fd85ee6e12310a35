' Imports customer records from the first worksheet of an XLSX spreadsheet into the `clientes` and
' `contatos` tables. btAnalisar_Click clears both tables and then walks the rows. For each row it
' builds an INSERT for the contact and another for the client, and links the client to the contact
' through the id returned after the contact insert. The Format helpers reshape CNPJ, CEP and phone
' values into punctuated text. GetValorXlsx turns empty cells into empty strings so that the .Trim
' calls always have a string to work on.
Imports GemBox.Spreadsheet

Public Class frmImportacaoClientes

    Private Sub btProcurarArquivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurarArquivo.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btAnalisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnalisar.Click
        ' An empty path skips the whole import, so neither table is truncated.
        If TextBox1.Text <> "" Then

            Dim ef As ExcelFile = New ExcelFile

            ' Load XLSX file.
            ef.LoadXlsx(TextBox1.Text, XlsxOptions.None)

            Dim sql As String

            sql = ""

            Dim i As Integer
            Dim codMunicipio As String
            Dim codUf As String
            Dim idContato As Integer

            i = 1

            ' Both tables are emptied before any row is read, so each run replaces all data. If a
            ' row fails partway through, the tables are left holding only the rows inserted before
            ' it.
            Executar("TRUNCATE TABLE `clientes`", True)
            Executar("TRUNCATE TABLE `contatos`", True)

            ' Rows are read from index 1, skipping row 0. Reading stops at the first row whose
            ' column 0 is not numeric.
            While IsNumeric(ef.Worksheets(0).Cells(i, 0).Value)
                ' This is reset on every row so that a failed contact insert links the client to 0
                ' rather than to the previous row's contact.
                idContato = 0

                ' Column 16 holds one or two e-mails separated by " - ". The first goes to
                ' `email`, and the second, if present, goes to `email_alternativo`.
                Dim dados As String() = Split(GetValorXlsx(ef, i, 16).Trim, " - ")

                sql = "INSERT INTO `contatos` SET "
                sql &= "`nome` = '" & EscaparSql(GetValorXlsx(ef, i, 14).Trim) & "', "
                sql &= "`telefone` = '" & FormatTelefone(GetValorXlsx(ef, i, 15)) & "', "
                sql &= "`email` = '" & EscaparSql(dados(0).Trim) & "', "
                If dados.Length = 1 Then
                    sql &= "`email_alternativo` = '', "
                Else
                    sql &= "`email_alternativo` = '" & EscaparSql(dados(1).Trim) & "', "
                End If
                sql &= "`data_alteracao` = CURRENT_TIMESTAMP() "
                If Executar(sql, True) Then
                    idContato = GetLastInsertID("`contatos`")
                End If

                ' The UF is taken from the first two characters of column 12. It is used both to
                ' look up the municipality code and to fill `uf`.
                codMunicipio = getCodMunicipio(GetValorXlsx(ef, i, 11).Trim, Microsoft.VisualBasic.Left(GetValorXlsx(ef, i, 12).Trim, 2))
                codUf = getCodUf(Microsoft.VisualBasic.Left(GetValorXlsx(ef, i, 12).Trim, 2))

                sql = "INSERT INTO `clientes` SET "
                sql &= "`contrato` = '" & EscaparSql(GetValorXlsx(ef, i, 1).Trim) & "', "
                sql &= "`nome` = '" & EscaparSql(GetValorXlsx(ef, i, 2).Trim) & " - " & EscaparSql(GetValorXlsx(ef, i, 3).Trim) & "', "
                sql &= "`cnpj` = '" & FormatCnpj(GetValorXlsx(ef, i, 4)) & "', "
                sql &= "`ie` = '" & EscaparSql(GetValorXlsx(ef, i, 5).Trim) & "', "
                sql &= "`im` = '', "
                sql &= "`endereco` = '" & EscaparSql(GetValorXlsx(ef, i, 6).Trim) & "', "
                sql &= "`numero` = '" & EscaparSql(GetValorXlsx(ef, i, 7).Trim) & "', "
                sql &= "`cep` = '" & FormatCep(GetValorXlsx(ef, i, 8)) & "', "
                sql &= "`complemento` = '" & EscaparSql(GetValorXlsx(ef, i, 9).Trim) & "', "
                sql &= "`bairro` = '" & EscaparSql(GetValorXlsx(ef, i, 10).Trim) & "', "
                ' codMunicipio and codUf are concatenated without quotes, unlike the text columns.
                sql &= "`cod_municipio` = " & codMunicipio & ", "
                sql &= "`municipio` = '" & EscaparSql(GetValorXlsx(ef, i, 11).Trim) & "', "
                sql &= "`cod_uf` = " & codUf & ", "
                sql &= "`uf` = '" & EscaparSql(Microsoft.VisualBasic.Left(GetValorXlsx(ef, i, 12).Trim, 2)) & "', "
                sql &= "`retencao` = 0, "
                sql &= "`icms` = 0, "
                sql &= "`id_contato` = " & idContato & ", "
                sql &= "`data_alteracao` = CURRENT_TIMESTAMP(), "
                sql &= "`conta_contabil` = '" & EscaparSql(GetValorXlsx(ef, i, 13).Trim) & "', "
                sql &= "`centro_custo_geracao` = '', "
                sql &= "`centro_custo_comercializacao` = '' "
                ' A failed client insert only shows a warning, and the loop goes on to the next
                ' row.
                If Not Executar(sql, True) Then
                    MsgBox("Erro ao inserir!", MsgBoxStyle.Exclamation)
                End If

                i += 1
            End While

            MsgBox("Concluído!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Backslashes are doubled first and then single quotes are doubled. For example, O'Neil\
    ''' becomes O''Neil\\.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    Private Sub frmImportacaoClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Calls SpreadsheetInfo.SetLicense with the result of Crypt applied to an embedded string.
        ' The call runs when the form loads, before any ExcelFile is created.
        SpreadsheetInfo.SetLicense(Crypt("ÅÔÆÖ" & ChrW(&HAD) & "ÆÔ¸×" & ChrW(&HAD) & "¶Ò·È" & ChrW(&HAD) & "´ÅÂÂ"))
    End Sub

    Public Function GetValorXlsx(ByVal excelFile As ExcelFile, ByVal linha As Integer, ByVal coluna As Integer) As String
        ' Reads from worksheet 0 only. CStr of an empty cell yields Nothing, which is mapped to
        ' "".
        Dim ret As String = CStr(excelFile.Worksheets(0).Cells(linha, coluna).Value)
        If ret Is Nothing Then
            Return ""
        End If
        Return ret
    End Function

    Public Function FormatCnpj(ByVal pCnpj As String) As String
        pCnpj = GetNumericFromString(pCnpj)
        ' Only a 14-digit result is punctuated. For example, 12345678000195 becomes
        ' 12.345.678/0001-95, and any other length is returned unformatted.
        If pCnpj.Length = 14 Then
            Return Microsoft.VisualBasic.Left(pCnpj, 2) & "." & Mid(pCnpj, 3, 3) & "." & Mid(pCnpj, 6, 3) & "/" & Mid(pCnpj, 9, 4) & "-" & Microsoft.VisualBasic.Right(pCnpj, 2)
        End If
        Return pCnpj
    End Function

    Public Function FormatCep(ByVal pCep As String) As String
        pCep = GetNumericFromString(pCep)
        ' An 8-digit value such as 01310100 becomes 01310-100.
        If pCep.Length = 8 Then
            Return Microsoft.VisualBasic.Left(pCep, 5) & "-" & Microsoft.VisualBasic.Right(pCep, 3)
        End If
        Return pCep
    End Function

    Public Function FormatTelefone(ByVal pTelefone As String, Optional ByVal pDddPadrao As String = "00") As String
        pTelefone = GetNumericFromString(pTelefone)
        If String.IsNullOrEmpty(pTelefone) Then Return ""
        ' Leading zeros are stripped so that a trunk prefix does not count toward the length. For
        ' example, 011987654321 becomes 11987654321.
        While Microsoft.VisualBasic.Left(pTelefone, 1) = "0"
            pTelefone = Mid(pTelefone, 2)
        End While
        ' With 8 digits, pDddPadrao is used as the area code, so 33334444 becomes (00) 3333-4444.
        ' With 10 or 11 digits, the first two are the area code, so 11987654321 becomes (11)
        ' 98765-4321. Any other length is returned as bare digits.
        Select Case pTelefone.Length
            Case 8
                Return "(" & Format(Convert.ToInt16(pDddPadrao), "00") & ") " & Microsoft.VisualBasic.Left(pTelefone, 4) & "-" & Microsoft.VisualBasic.Right(pTelefone, 4)
            Case 10
                Return "(" & Format(Convert.ToInt16(Microsoft.VisualBasic.Left(pTelefone, 2)), "00") & ") " & Mid(pTelefone, 3, 4) & "-" & Microsoft.VisualBasic.Right(pTelefone, 4)
            Case 11
                Return "(" & Format(Convert.ToInt16(Microsoft.VisualBasic.Left(pTelefone, 2)), "00") & ") " & Mid(pTelefone, 3, 5) & "-" & Microsoft.VisualBasic.Right(pTelefone, 4)
            Case Else
                Return pTelefone
        End Select
    End Function

    Private Sub btImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportar.Click

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
