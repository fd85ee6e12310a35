Option Explicit On
Imports ADODB

Module modPrincipal

    ''' <summary>
    ''' Declared with a Unicode character set, so both theme strings are passed to uxtheme.dll as
    ''' UTF-16 text.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("uxtheme.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode)> _
    Public Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal textSubAppName As String, ByVal textSubIdList As String) As Integer
    End Function

    ''' <summary>
    ''' Holds the signed-in user in one value. GravaRastreamento reads its id and login, so this
    ''' must be filled before any audit row is written.
    ''' </summary>
    Public Structure TipoUsuario
        Dim id As Integer
        Dim login As String
        Dim senha As String
        Dim nome As String
        Dim tipoAcesso As String 'Admin ou usuário comum
        Dim perfil_menus As Integer
    End Structure

    ''' <summary>
    ''' Shared by the whole program. Because it is a structure, assigning it to another variable
    ''' copies every field rather than sharing one instance.
    ''' </summary>
    Public usuario As TipoUsuario

    Public nomeSistema As String = "Fat-G v3"
    ''' <summary>
    ''' setTabelaPesquisa puts this in front of the user and menu-permission table names to build
    ''' schema-qualified entries such as "fatg3.usuarios".
    ''' </summary>
    Public strPrefixoTabelas As String = "fatg3"
    Public intIdEmpresa As Integer = 0
    Public strNomeEmpresa As String = ""
    ''' <summary>
    ''' setTabelaPesquisa matches this against information_schema to find out whether the `pesquisa`
    ''' table already exists in the current database.
    ''' </summary>
    Public strBancoDados As String = ""
    Public mySqlHostName As String = ""
    Public mySqlDataBase As String = ""
    Public mySqlUserName As String = ""
    Public mySqlPassWord As String = ""
    Public mySqlPort As String = ""

    ' Function - getConfig
    ' Description - Obtém o valor de um determindo parâmetro da tabela de configuração
    ' Return type - String
    ' Params - parametro - Nome do parâmetro a ser retornado
    Public Function getConfig(ByVal parametro As String) As String
        ' getConfig gives an empty string for a missing key, a NULL value and a failed query
        ' alike. Callers therefore cannot tell these cases apart and must treat "" as "not
        ' configured".
        Dim strSql As String = ""
        Dim rs As New Recordset

        ' The parameter name goes through escapaSql, so an apostrophe or backslash in a key cannot
        ' end the SQL literal early.
        strSql = "SELECT `valor` FROM `configuracao` " & _
             "WHERE `parametro` = '" & escapaSql(parametro) & "' "
        If Consultar(strSql, rs) Then
            Try
                If rs.RecordCount > 0 Then
                    ' Only the first row is read. A NULL in `valor` is turned into "" so callers
                    ' always receive text, never DBNull.
                    Return IIf(IsDBNull(rs.Fields("valor").Value), "", rs.Fields("valor").Value)
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ' Function - setConfig
    ' Description - Grava um parâmetro na tabela de configuração
    ' Params - parametro  - Nome do parâmetro
    '        - valor      - Valor a ser gravado
    '        - descricao  - Descrição do parâmetro (opcional)
    ' Date - 25/06/2007
    Public Sub setConfig(ByVal parametro As String, ByVal valor As String, Optional descricao As String = "")
        ' Works as an upsert: a SELECT decides between UPDATE and INSERT, so each parameter name
        ' ends up with a single row as long as the two statements are not run by two sessions at
        ' once.
        Dim strSql As String = ""
        Dim rs As New Recordset

        ' Escapes the same way escapaSql does. Backslashes are doubled first, then apostrophes, so
        ' a value like "C:\temp\o'k" is stored exactly as typed.
        valor = Replace(valor, "\", "\\") ' Substitui barra invertida por barra dupla
        valor = Replace(valor, "'", "''") ' Substitui apostrofe na string por 2 apóstrofes

        strSql = "SELECT `valor` FROM `configuracao` " & _
             "WHERE `parametro` = '" & escapaSql(parametro) & "' "
        ' The success result of Consultar is ignored here. Whether a row exists is decided only
        ' from rs.RecordCount.
        Call Consultar(strSql, rs)
        If rs.RecordCount > 0 Then ' Se o parâmetro já existe atualiza...
            strSql = "UPDATE `configuracao` SET "
            strSql = strSql & "`valor` = '" & valor & "'"
            strSql = strSql & "WHERE `parametro` = '" & escapaSql(parametro) & "' "
            Call Executar(strSql, True)
        Else ' ...caso contrário, insere.
            strSql = "INSERT INTO `configuracao` SET "
            strSql = strSql & "`parametro` = '" & escapaSql(parametro) & "', "
            strSql = strSql & "`valor` = '" & valor & "' "
            ' The description is written only when a new parameter is inserted. Updating an
            ' existing parameter leaves its stored description as it was.
            If descricao <> "" Then strSql = strSql & ", `descricao` = '" & escapaSql(descricao) & "' "
            Call Executar(strSql, True)
        End If
    End Sub

    ' Function - escapaSql
    ' Description - Protege barras invertidas e apóstrofos de um texto usado em comandos SQL
    Private Function escapaSql(ByVal pTexto As String) As String
        ' Backslashes are doubled before apostrophes are doubled, because MySQL treats a backslash
        ' as an escape character inside a string. For example "copo d'água\x" becomes "copo
        ' d''água\\x".
        Return Replace(Replace(pTexto, "\", "\\"), "'", "''")
    End Function

    Public Function SetDoubleMySql(ByVal pDouble As Double) As String
        ' Uses the invariant culture, so the decimal separator is always a dot whatever the
        ' machine's regional settings are. For example 1234.5 becomes "1234.5" and not "1234,5".
        SetDoubleMySql = Convert.ToString(pDouble, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Flips the high bit of each character. Codes below 128 gain 128 and codes above 128 lose 128,
    ''' so 'A' (65) becomes code 193. Running the result through again gives back those characters.
    ''' Asc and Chr use the system ANSI code page, so the mapping depends on it.
    ''' </summary>
    Public Function Crypt(ByVal Texto As String) As String

        Dim nChar As Integer ' Índice numérico dos caracteres
        Dim TextoCrip As String ' Resultado do texto criptografado

        TextoCrip = ""

        ' Trabalha cada Caracter da String
        For nChar = 1 To Len(Texto)

            ' Somar 128 caso a tabela ASCII seja menor que 128
            If Asc(Mid(Texto, nChar, 1)) < 128 Then
                ' The numeric code is kept in a String variable and turned back into a number by
                ' CInt before Chr is applied.
                TextoCrip = Asc(Mid(Texto, nChar, 1)) + 128

                ' Diminuir 128 caso a tabela ASCII seja maior que 128
            ElseIf Asc(Mid(Texto, nChar, 1)) > 128 Then
                TextoCrip = Asc(Mid(Texto, nChar, 1)) - 128
            End If

            ' Substitui o caracter da string pelo caracter da tabela
            ' ASCII resultante da adição ou substração de 128
            Mid(Texto, nChar, 1) = Chr(CInt(TextoCrip))
        Next

        ' O resultado do texto criptografado deve estar do mesmo
        ' tamanho do texto fornecido
        Return Texto

    End Function

    ''' <summary>
    ''' Appends one audit row for the current user with a local timestamp. It relies on usuario
    ''' being filled in; otherwise id 0 and an empty login are written.
    ''' </summary>
    Public Sub GravaRastreamento(ByVal descricao As String)
        Dim strSql As String = ""

        strSql = "INSERT INTO `rastreamento` SET "
        ' The user id is inserted as a bare number, and the login and description are escaped as
        ' text literals.
        strSql = strSql & "`cod_usuario` = " & usuario.id & ", "
        strSql = strSql & "`login_usuario` = '" & escapaSql(usuario.login) & "', "
        strSql = strSql & "`descricao` = '" & escapaSql(descricao) & "', "
        ' The timestamp is formatted as yyyy-MM-dd HH:mm:ss, a text form MySQL reads directly as a
        ' DATETIME whatever the regional settings are.
        strSql = strSql & "`data` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "

        Call Executar(strSql, True)

    End Sub

    ''' <summary>
    ''' Checks the two CNPJ check digits using modulo 11. For example "11.222.333/0001-81" is
    ''' reduced to 14 digits and gives computed digits 8 and 1, which match the last two, so it is
    ''' valid.
    ''' </summary>
    Public Function validaCnpj(ByVal cnpj As String) As Boolean
        Dim iteracao As Integer
        Dim peso As Integer
        Dim digito1 As Integer
        Dim digito2 As Integer
        Dim total As Long

        ' Stays False unless the length check and both digit comparisons succeed. Any input that
        ' is not exactly 14 characters after stripping is rejected.
        Dim resultado As Boolean = False 'True se o cnpj for válido

        ' Retira os caracteres que não sao números
        cnpj = Replace(Replace(Replace(cnpj, ".", ""), "/", ""), "-", "")

        ' Only '.', '/' and '-' are removed beforehand. Spaces or other separators leave the
        ' length different from 14 and make the result False.
        If Len(cnpj) = 14 Then
            ' The first pass (5) weights the first 12 digits 5,4,3,2,9,8,7,6,5,4,3,2. The second
            ' pass (6) weights 13 digits starting at 6. For "112223330001" the first sum is 102,
            ' 102 Mod 11 = 3, and 11 - 3 gives 8.
            For iteracao = 5 To 6
                total = 0
                peso = iteracao
                For n = 1 To iteracao + 7
                    ' Val returns 0 for a character that is not a digit, so a letter counts as
                    ' zero instead of making the CNPJ invalid.
                    total = total + (Val(Mid(cnpj, n, 1)) * peso)
                    ' The weight counts down to 2 and then wraps to 9, giving the standard CNPJ
                    ' weight sequence.
                    peso = IIf(peso > 2, peso - 1, 9)
                Next n
                total = total Mod 11
                If iteracao = 5 Then
                    ' A remainder of 0 or 1 gives check digit 0. Otherwise the digit is 11 minus
                    ' the remainder, so it always falls between 0 and 9.
                    digito1 = IIf(total > 1, 11 - total, 0)
                End If
                If iteracao = 6 Then
                    digito2 = IIf(total > 1, 11 - total, 0)
                End If
            Next iteracao
            'Se os digitos calculados conferem com os digitos
            If digito1 = Val(Mid(cnpj, 13, 1)) And digito2 = Val(Mid(cnpj, 14, 1)) Then
                resultado = True
            End If
        End If

        Return resultado
    End Function

    Public Function getUltimoDiaMes(ByVal mes As Integer, ByVal ano As Integer) As Integer
        Dim dMes As Date

        ' DateSerial accepts month 13 and rolls it into January of the next year, so December
        ' needs no special case.
        dMes = DateSerial(ano, mes + 1, 1)
        ' Day 0 of the following month is the last day of the requested one. For mes = 2 in a leap
        ' year this asks for day 0 of March, which is 29 February, so 29 is returned.
        Return (DateAndTime.Day(DateSerial(Year(dMes), Month(dMes), DateAndTime.Day(dMes) - 1)))
    End Function

    ''' <summary>
    ''' Takes the year first and the month second, the opposite order from getUltimoDiaMes. Only
    ''' weekends are moved back; holidays are not considered.
    ''' </summary>
    Public Function GetUltimoDiaUtilDoMes(ByVal pAno As Integer, ByVal pMes As Integer) As Integer
        Dim intUltimoDia As Integer = DateTime.DaysInMonth(pAno, pMes)

        ' A last day that falls on Sunday goes back two days and one on Saturday goes back one,
        ' both landing on Friday. A 30-day month ending on a Sunday returns 28.
        Select Case Weekday(DateSerial(pAno, pMes, intUltimoDia), FirstDayOfWeek.Sunday) ' 1=Domingo, 2=Segunda, 3=Terça, 4=Quarta, 5=Quinta, 6=Sexta, 7=Sábado
            Case 1 ' Domingo
                Return (intUltimoDia - 2)

            Case 7 ' Sábado
                Return (intUltimoDia - 1)

            Case 2 To 6
                Return (intUltimoDia)

        End Select
    End Function

    ''' <summary>
    ''' Field, table and criterion are joined into the SQL as raw fragments. The caller must pass
    ''' valid SQL and escape any literal values inside pCriterio. Only the first column of the first
    ''' row is returned.
    ''' </summary>
    Public Function GetValorCampoTabela(ByVal pCampo As String, ByVal pTabela As String, ByVal pCriterio As String, Optional ByVal pValorPadrao As Object = "") As Object
        Dim strSql As String = ""
        Dim rst As New Recordset

        strSql = "SELECT " & pCampo & " "
        strSql = strSql & "FROM " & pTabela & " "
        strSql = strSql & "WHERE " & pCriterio & " "

        ' When the query fails, returns no rows, or yields NULL, the result is pValorPadrao. That
        ' is "" by default, or Nothing if the caller passed Nothing.
        If Consultar(strSql, rst) Then
            If rst.RecordCount > 0 Then
                If IsDBNull(rst.Fields(0).Value) Then
                    If pValorPadrao IsNot Nothing Then
                        Return pValorPadrao
                    Else
                        Return Nothing
                    End If
                Else
                    Return rst.Fields(0).Value
                End If
            Else
                If pValorPadrao IsNot Nothing Then
                    Return pValorPadrao
                Else
                    Return Nothing
                End If
            End If
        Else
            If pValorPadrao IsNot Nothing Then
                Return pValorPadrao
            Else
                Return Nothing
            End If
        End If
    End Function

    ' Sub - releaseObjetoCOM
    ' Description - Libera a memória alocada por objetos COM
    ' Date - 08/11/2007
    Public Sub releaseObjetoCOM(ByVal obj As Object)
        ' ReleaseComObject lowers the runtime-callable wrapper's reference count. Any exception,
        ' for example when obj is not a COM object, is swallowed silently.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
        Catch ex As Exception
            ' não foi possível liberar a memória
        Finally
            ' obj is passed ByVal, so this clears only the local copy. The caller's variable still
            ' holds its reference.
            obj = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Splits on single spaces and rebuilds the text word by word. Words longer than two characters
    ''' get title case, one-letter words become upper case, and two-letter words become lower case
    ''' unless they end in '.'. For example "AV. DO MAR" becomes "Av. do Mar".
    ''' </summary>
    Public Function firstToUpper(ByVal entrada As String) As String
        Dim saida As String = "", aux As String = ""
        Dim i As Integer, retorno As String = ""
        For i = 1 To entrada.Length
            ' Mid past the end of the string returns "", which is not " ", so the length test
            ' stops the loop even though And does not short-circuit. The inner loop moves i onto
            ' the space, and the For's Next then steps over it.
            Do While (Mid(entrada, i, 1) <> " ") And (i <= entrada.Length)
                aux = aux & Mid(entrada, i, 1)
                i = i + 1
            Loop
            ' Elimina letras maiusculas de palavras com mais de 2 caracteres
            If aux.Length > 0 Then
                If aux.Length > 2 Then
                    aux = UCase(Mid(aux, 1, 1)) & LCase(Mid(aux, 2))
                ElseIf aux.Length = 2 Then
                    ' Two-character abbreviations such as "a." or "s." are fully upper-cased.
                    If Mid(aux, 2, 1) = "." Then
                        aux = UCase(aux)
                    Else
                        aux = LCase(aux)
                    End If
                ElseIf aux.Length = 1 Then
                    aux = UCase(aux)
                Else
                    aux = LCase(aux)
                End If
            End If
            ' A separating space is added only while i is before the last position. After the
            ' final word i has run past the end, so no trailing space is produced. Consecutive
            ' spaces produce empty words, each followed by a space.
            If i < entrada.Length Then
                retorno = retorno & aux & " "
            Else
                retorno = retorno & aux
            End If
            aux = ""
        Next
        Return retorno
    End Function

    Public Function calculaRetencao(ByVal valor As Double, ByVal aliquota As Double) As Double
        ' CDbl converts using the current culture, so configured percentages must use the local
        ' decimal separator. A missing key gives "", which CDbl cannot convert, so an exception is
        ' raised.
        Dim percentualCofins As Double = CDbl(getConfig("impostos.percentual.cofins"))
        Dim percentualCsll As Double = CDbl(getConfig("impostos.percentual.csll"))
        ' IIf evaluates both arguments, so both IRRF keys are always read. The `irrf` rate is used
        ' only when aliquota is exactly 5.85; any other value selects `irrf_uniao`.
        Dim percentualIrrf As Double = CDbl(IIf(aliquota = 5.85, getConfig("impostos.percentual.irrf"), getConfig("impostos.percentual.irrf_uniao")))
        Dim percentualPis As Double = CDbl(getConfig("impostos.percentual.pis"))

        ' Each tax is rounded to cents before the four are added. With valor 1000 and rates of 3,
        ' 1, 1.5 and 0.65 percent, the total is 30 + 10 + 15 + 6.5 = 61.5.
        Dim valorCofins As Double = Math.Round(valor * (percentualCofins / 100), 2)
        Dim valorCsll As Double = Math.Round(valor * (percentualCsll / 100), 2)
        Dim valorIrrf As Double = Math.Round(valor * (percentualIrrf / 100), 2)
        Dim valorPis As Double = Math.Round(valor * (percentualPis / 100), 2)

        Return (valorCofins + valorCsll + valorIrrf + valorPis)
    End Function

    Public Function calculaRetencaoCofins(ByVal valor As Double) As Double
        Dim percentualCofins As Double = CDbl(getConfig("impostos.percentual.cofins"))
        Return Math.Round(valor * (percentualCofins / 100), 2)
    End Function

    Public Function calculaRetencaoCsll(ByVal valor As Double) As Double
        Dim percentualCsll As Double = CDbl(getConfig("impostos.percentual.csll"))
        Return Math.Round(valor * (percentualCsll / 100), 2)
    End Function

    Public Function calculaRetencaoIrrf(ByVal valor As Double, ByVal aliquota As Double) As Double
        ' Here the `irrf` rate is chosen only when aliquota equals 1; every other value reads
        ' `irrf_uniao`. The result is rounded to two decimals.
        Dim percentualIrrf As Double = CDbl(IIf(aliquota = 1, getConfig("impostos.percentual.irrf"), getConfig("impostos.percentual.irrf_uniao")))
        Return Math.Round(valor * (percentualIrrf / 100), 2)
    End Function

    Public Function calculaRetencaoPis(ByVal valor As Double) As Double
        Dim percentualPis As Double = CDbl(getConfig("impostos.percentual.pis"))
        Return Math.Round(valor * (percentualPis / 100), 2)
    End Function

    Public Function calculaPisCofins(ByVal base As Double, ByVal indicePis As Double, ByVal indiceCofins As Double, ByVal tipo As String) As Double
        ' Grosses up the base so the taxes are included in their own base: base × 100 / (100 −
        ' (pis + cofins)). With base 1000, PIS 1.65 and COFINS 7.6, the gross base is about
        ' 1101.93.
        Dim baseCalculo As Double = (base * (1 + (indicePis + indiceCofins) / (100 - (indicePis + indiceCofins))))

        ' Continuing the example, PIS is about 18.18 and COFINS about 83.75. The results are not
        ' rounded here. Any other tipo leaves the function through Exit Function and returns 0.
        Select Case tipo
            Case "PIS"
                Return (baseCalculo * (indicePis / 100))

            Case "COFINS"
                Return (baseCalculo * (indiceCofins / 100))

            Case Else
                Exit Function

        End Select
    End Function

    ''' <summary>
    ''' Looks up the client's withholding rate by codigo_ons and reads the first matching row. When
    ''' no client matches, Exit Function returns 0.
    ''' </summary>
    Public Function getAliquotaIrrf(ByVal codigo_ons As Integer) As Double
        Dim strSql As String = ""
        Dim rs As Recordset = Nothing

        strSql = "SELECT `aliquota_retencao` " & _
                 "FROM `clientes` " & _
                 "WHERE `codigo_ons` = " & codigo_ons & " "
        rs = New Recordset
        Call Consultar(strSql, rs)
        If rs.RecordCount > 0 Then
            ' CDbl on a NULL `aliquota_retencao` raises an exception rather than returning 0.
            Return (CDbl(rs.Fields("aliquota_retencao").Value))
        Else
            Exit Function
        End If
    End Function

    ' Sub - centerFormByOwner
    ' Description - Centraliza uma janela na janela que a instanciou
    ' Date - 23/11/2007
    Public Sub centerFormByOwner(ByRef pForm As System.Windows.Forms.Form, ByRef pOwner As System.Windows.Forms.Form)
        ' Width / 2 is floating-point division. The sum is rounded to an Integer when assigned,
        ' which places the form's centre on the owner's centre in screen coordinates. For an owner
        ' at Left 100 and Width 800 with a 300-wide form, Left becomes 350.
        pForm.Left = (((pOwner.Width / 2) - ((pForm.Width) / 2))) + pOwner.Left
        pForm.Top = (((pOwner.Height / 2) - ((pForm.Height) / 2))) + pOwner.Top
    End Sub

    ' Sub - somenteInteger
    ' Description - Permite que, nas telas, sejam inseridos apenas números inteiros nos controles textBox
    ' Date - 26/02/2008
    Public Sub somenteInteger(ByRef pKeyAscii As Char, ByRef pTextBox As System.Windows.Forms.TextBox, ByVal pNegativo As Boolean)

        ' Permite números de 0 a 9
        If pKeyAscii < "0" Or pKeyAscii > "9" Then ' CASO O USUÁRIO DIGITE UM CARACTER DIFERENTE DE 0..9

            ' Permite - ou BackSpace
            If pKeyAscii <> "-" And pKeyAscii <> ChrW(Keys.Back) Then ' CASO O USUÁRIO DIGITE UM CARACTER DIFERENTE DE -
                ' Setting the key to NullChar inside a KeyPress handler discards the keystroke.
                ' Digits and backspace pass through this sub unchanged.
                pKeyAscii = ControlChars.NullChar
                Exit Sub
            End If

            ' A minus sign is accepted only when negatives are allowed and the box is completely
            ' empty. The caret position is not checked, so '-' cannot be added in front of digits
            ' already typed.
            If pKeyAscii = "-" Then ' CASO O USUÁRIO DIGITE O CARACTER -
                ' Permite o sinal de negativo apenas no inicio do número e nao repete o sinal
                If pNegativo Then
                    If pTextBox.Text = "" Then
                        pKeyAscii = "-"
                    ElseIf pTextBox.Text.Length > 0 Then
                        pKeyAscii = ControlChars.NullChar
                    End If
                Else
                    pKeyAscii = ControlChars.NullChar
                End If
            End If
        End If
    End Sub

    ' Sub - somenteStringLimpa
    ' Description - Permite que sejam digitados apenas caracteres alfanuméricos limpos (inclui '.', '-' e '/')
    ' Date - 26/02/2008
    Public Sub somenteStringLimpa(ByRef pKeyChar As Object)
        ' Accepts only ASCII letters, digits, the listed punctuation, backspace and space.
        ' Accented letters such as 'ç' are not in the list and are rejected by setting pKeyChar to
        ' Nothing.
        Dim i As Integer
        Dim blnExiste As Boolean = False
        Dim strCaracteres As String = ""

        strCaracteres = strCaracteres & "abcdefghijklmnopqrstuvwxyz"
        strCaracteres = strCaracteres & "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        strCaracteres = strCaracteres & "1234567890"
        strCaracteres = strCaracteres & "!@#$%&*()-_=+[{]}\|;:,<.>/?" & ChrW(Keys.Back) & " "
        For i = 1 To strCaracteres.Length
            ' The loop does not stop at the first match. Any position that matches marks the key
            ' as allowed.
            If pKeyChar = Mid(strCaracteres, i, 1) Then
                blnExiste = True
            End If
        Next

        If Not blnExiste Then
            pKeyChar = Nothing
        End If
    End Sub

    ' Sub - somenteDouble
    ' Description - Permite que, nas telas, sejam inseridos apenas números Double nos controles textBox
    ' Date - 27/02/2008
    Public Sub somenteDouble(ByRef pKeyAscii As Char, ByRef pTextBox As System.Windows.Forms.TextBox, ByVal pNegativo As Boolean)
        ' Permite números de 0 a 9
        If pKeyAscii < "0" Or pKeyAscii > "9" Then ' CASO O USUÁRIO DIGITE UM CARACTER DIFERENTE DE 0..9
            ' Permite , ou . (o ponto é convertido para virgula) ou BackSpace
            If pKeyAscii <> "." And pKeyAscii <> "," And pKeyAscii <> "-" And pKeyAscii <> ChrW(Keys.Back) Then ' CASO O USUÁRIO DIGITE UM CARACTER DIFERENTE DE ,
                ' Besides digits, only '.', ',', '-' and backspace get past this point. Everything
                ' else is discarded.
                pKeyAscii = ControlChars.NullChar
                Exit Sub
            End If

            If pKeyAscii = "." Then ' CASO O USUÁRIO DIGITE O CARACTER .
                ' The dot is rewritten to the comma decimal separator, then handled by the comma
                ' rule below.
                pKeyAscii = ","
            End If

            If pKeyAscii = "," Then ' CASO O USUÁRIO DIGITE O CARACTER ,
                ' Com o campo vazio insere "0," e nao repete a vírgula
                If pTextBox.Text = "" Then
                    ' In an empty box the sub writes "0," itself, moves the caret to the end, and
                    ' swallows the key. Typing ',' first therefore yields "0,".
                    pTextBox.Text = "0,"
                    pTextBox.SelectionStart = pTextBox.Text.Length
                    pKeyAscii = ControlChars.NullChar
                ElseIf pTextBox.Text.Contains(",") Then
                    pKeyAscii = ControlChars.NullChar
                End If
            End If

            If pKeyAscii = "-" Then ' CASO O USUÁRIO DIGITE O CARACTER -
                ' Permite o sinal de negativo apenas no inicio do número e nao repete o sinal
                If pNegativo Then
                    If pTextBox.Text = "" Then
                        pKeyAscii = "-"
                    ElseIf pTextBox.Text.Length > 0 Then
                        pKeyAscii = ControlChars.NullChar
                    End If
                Else
                    pKeyAscii = ControlChars.NullChar
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs three checks on the invoice: any paid installment, the invoice exported to accounting,
    ''' and any installment exported to accounting. It returns "" when the invoice is free to
    ''' change, otherwise one "* ..." line per reason, each ending in CRLF.
    ''' </summary>
    Public Function faturaTravada(ByVal id_fatura As Integer) As String
        Dim strSql As String = ""
        Dim rs As New Recordset()
        Dim quitada As Boolean = False
        Dim contabilizada As Boolean = False
        Dim parcelaContabilizada As Boolean = False

        strSql = "SELECT COUNT(*) AS `qtdePagas` FROM `parcelas` " & _
                 "WHERE `id_fatura` = " & id_fatura & " " & _
                 "AND `valor_pago` > 0 "
        If Consultar(strSql, rs) Then
            If rs.Fields("qtdePagas").Value > 0 Then
                quitada = True
            End If
        End If
        ' The same Recordset object is reused, so it is closed before the next Consultar opens it
        ' with a new query.
        rs.Close()

        strSql = "SELECT `data_exportacao_contabil` FROM `faturas` " & _
                 "WHERE `id_fatura` = " & id_fatura & " "
        If Consultar(strSql, rs) Then
            If Not IsDBNull(rs.Fields("data_exportacao_contabil").Value) Then
                contabilizada = True
            End If
        End If
        rs.Close()

        strSql = "SELECT COUNT(*) AS `qtdeParcelas` FROM `parcelas` " & _
                 "WHERE `id_fatura` = " & id_fatura & " " & _
                 "AND `data_exportacao_contabil` IS NOT NULL "
        If Consultar(strSql, rs) Then
            If rs.Fields("qtdeParcelas").Value > 0 Then
                parcelaContabilizada = True
            End If
        End If
        rs.Close()

        If Not quitada And Not contabilizada And Not parcelaContabilizada Then
            Return ""
        Else
            ' If only an installment is paid, the text is just "* Uma ou mais parcelas já foram
            ' quitadas." followed by CRLF.
            Return (IIf(quitada, "* Uma ou mais parcelas já foram quitadas." & vbCrLf, "") & _
                    IIf(contabilizada, "* A fatura já foi contabilizada." & vbCrLf, "") & _
                    IIf(parcelaContabilizada, "* Uma ou mais parcelas já foram contabilizadas." & vbCrLf, ""))
        End If
    End Function

    'Function - calculaIcms
    'Description - Calcula o ICMS de acordo a UF
    'Date - 05/06/2009
    Public Function calculaIcms(ByVal dblValor As Double, ByVal strUf As String) As Double
        Dim dblAliquota As Double = getAliquotaIcms(strUf)
        Dim result As Double = 0

        ' Computes ICMS on a grossed-up base, value × 100 / (100 − rate) × rate / 100. With 1000
        ' and a rate of 18, the base is about 1219.51 and the tax is 219.51 after rounding.
        result = dblValor * (1 + (dblAliquota / (100 - (dblAliquota)))) * (dblAliquota / 100)

        Return (Math.Round(result, 2))
    End Function

    Public Function getAliquotaIcms(ByVal strUf As String) As Double
        ' The key is built from the lower-cased UF, so "SP" reads "aliquota.icms.sp". A missing
        ' key gives 0. When the key exists, getConfig runs twice and the text is converted to
        ' Double using the current culture.
        Return (IIf((getConfig("aliquota.icms." & LCase(strUf))) = "", 0, getConfig("aliquota.icms." & LCase(strUf))))
    End Function


    ''' <summary>
    ''' Spells out a currency amount in Portuguese. It splits the integer part into groups of three
    ''' digits, names each group with Centena, appends the scale words, then adds the cents and the
    ''' word "Real"/"Reais". For example 1050 becomes "Um Mil e Cinquenta Reais".
    ''' </summary>
    Public Function Extenso(ByVal NumValor As Double) As String
        'Declaração
        Dim i As Integer
        Dim VlCentavos As Object
        Dim TxtValor As String
        Dim PosPonto As Integer
        Dim TxtReturn As String
        Dim VlInteiro As String
        Dim TxtExtenso(9) As String
        Dim TxtExtenso1(9) As String
        Dim Tam As Integer
        Dim TxtDezena As String
        Dim TxtCentena As String
        Dim contador1 As Integer

        Dim TxtExtenso2(9) As String

        Dim TxtExtenso3(9) As String

        Extenso = ""
        ' Zero returns an empty string instead of words.
        If NumValor = 0 Or IsDBNull(NumValor) Then Exit Function

        ' TxtExtenso2 holds the singular scale words by group index: 2 is thousands, 3 millions, 4
        ' billions, 5 trillions. TxtExtenso3 holds the plural forms, or the "Mil e" variant for
        ' thousands.
        TxtExtenso2(2) = " Mil "
        TxtExtenso2(3) = " Milhão "
        TxtExtenso2(4) = " Bilhão "
        TxtExtenso2(5) = " Trilhão "
        TxtExtenso3(2) = " Mil e "
        TxtExtenso3(3) = " Milhões "
        TxtExtenso3(4) = " Bilhões "
        TxtExtenso3(5) = " Trilhões "

        TxtReturn = ""

        'atribui valores
        TxtValor = Trim(Str(NumValor))
        ' Str always uses '.' as the decimal point, so splitting on it is independent of regional
        ' settings.
        PosPonto = InStr(Trim(TxtValor), ".")

        VlInteiro = Trim(Left(TxtValor, IIf(PosPonto = 0, Len(TxtValor), PosPonto - 1)))
        Tam = Len(VlInteiro)

        ' VlCentavos receives the digits after the point, or nothing when there is no point.
        VlCentavos = Trim(Right(TxtValor, IIf(PosPonto = 0, 0, Math.Abs(PosPonto - Len(TxtValor)))))

        If Len(VlCentavos) = 4 Then
            If Val(Right(VlCentavos, 2)) > 50 Then
                ' Four decimal digits are rounded to two. For "1275", 75 is above 50, so
                ' Int(12.75) + 1 gives "13".
                VlCentavos = Format((Int(VlCentavos / 100) + 1), "00")
            Else
                VlCentavos = Left(VlCentavos, 2)
            End If
        End If

        If Len(VlCentavos) = 3 Then
            If Val(Right(VlCentavos, 1)) > 5 Then
                ' Three decimal digits are rounded on the last one. For "127", 12.7 + 0.1 formats
                ' as "13", while "125" keeps "12".
                VlCentavos = Format((Val(VlCentavos / 10) + 0.1), "00")
            Else
                VlCentavos = Left(VlCentavos, 2)
            End If
        End If

        If Len(VlCentavos) = 1 Then
            ' A single decimal digit means tenths, so "5" (0.5) becomes "50" cents.
            VlCentavos = VlCentavos & "0"
        End If

        ' contador1 is the number of three-digit groups, for example 2 for the four digits of
        ' 1050.
        If Tam Mod 3 = 0 Then
            contador1 = Tam \ 3
        Else
            contador1 = Tam \ 3 + 1
        End If

        i = 1
        Do While Tam > 0
            ' Groups are peeled off from the right. Index 1 is units, 2 thousands, and so on; the
            ' leftmost group may have only one or two digits. For 1050 this gives "050" and "1".
            TxtExtenso(i) = IIf(Tam > 3, Right(VlInteiro, 3), Trim(VlInteiro))
            VlInteiro = IIf(Tam > 3, Left(VlInteiro, IIf(Tam < 3, 3, Tam) - 3), "")
            Tam = Len(VlInteiro)
            i = i + 1
        Loop

        TxtExtenso1(1) = TxtExtenso(1)
        For i = 2 To contador1
            ' TxtExtenso1(i) joins groups i down to 1. Val of it being zero means every lower
            ' group is zero.
            TxtExtenso1(i) = TxtExtenso(i) & TxtExtenso1(i - 1)
        Next

        For i = contador1 To 1 Step -1
            ' Scales from millions upward take the plural when their group is above 1, giving
            ' "Dois Milhões" but "Um Milhão".
            If i > 2 And Val(TxtExtenso(i)) > 1 Then
                TxtExtenso2(i) = TxtExtenso3(i)
            End If

            'correções
            If i = 2 Then
                If Val(TxtExtenso(1)) > 0 Then
                    ' When the units group is a round hundred or under 100 and there are no cents,
                    ' "Mil e" is used. This is how 1050 becomes "Um Mil e Cinquenta".
                    If (Right(TxtExtenso(1), 2) = "00" Or Val(TxtExtenso(1)) < 100) And Val(VlCentavos) = 0 Then
                        TxtExtenso2(i) = TxtExtenso3(i)
                    End If
                    If Val(TxtExtenso(i)) = 0 Then
                        TxtExtenso2(i) = "e"
                    End If
                End If

                If Val(TxtExtenso(1)) = 0 Then
                    ' With a zero units group the trailing space after "Mil" is removed, so 2000
                    ' reads "Dois Mil Reais".
                    TxtExtenso2(i) = RTrim(TxtExtenso2(i))
                End If
            End If

            'acertos de milhares e unidades e dezenas
            If i > 2 Then ' centena tersouma das centenas,unidades,dezenas
                ' When all lower groups are zero, "de" follows the scale word. For example 1000000
                ' gives "Um Milhão de Reais".
                If Val(TxtExtenso1(i - 1)) = 0 Then
                    TxtExtenso2(i) = TxtExtenso2(i) & "de"
                ElseIf Val(VlCentavos) = 0 Then

                    ' These branches append "e " after a higher scale word when the remaining
                    ' lower part is small and there are no cents. The placement depends on which
                    ' of the lower groups are zero.
                    If Val(TxtExtenso1(2)) = 0 Then
                        If Val(TxtExtenso(3)) > 0 And Val(TxtExtenso(4)) > 0 Then
                            TxtExtenso2(4) = TxtExtenso2(4) & "e "
                        End If
                        If Val(TxtExtenso(3)) > 0 And Val(TxtExtenso(4)) = 0 Then
                            TxtExtenso2(5) = TxtExtenso2(5) & "e "
                        End If
                        If Val(TxtExtenso(3)) = 0 And Val(TxtExtenso(4)) > 0 Then
                            TxtExtenso2(5) = TxtExtenso2(5) & "e "
                        End If
                    End If

                    If Val(TxtExtenso(2)) > 0 And Val(TxtExtenso(1)) = 0 Then
                        If (Right(TxtExtenso(2), 2) = "00" Or Val(TxtExtenso(2)) < 100) Then
                            If Val(TxtExtenso(3)) > 0 Then
                                TxtExtenso2(3) = TxtExtenso2(3) & "e "
                            End If
                            If Val(TxtExtenso(3)) = 0 And Val(TxtExtenso(4)) > 0 Then
                                TxtExtenso2(4) = TxtExtenso2(4) & "e "
                            End If
                            If Val(TxtExtenso(3)) = 0 And Val(TxtExtenso(4)) = 0 Then
                                TxtExtenso2(5) = TxtExtenso2(5) & "e "
                            End If
                        End If
                    End If

                    If Val(TxtExtenso(2)) = 0 And Val(TxtExtenso(1)) > 0 Then
                        If (Right(TxtExtenso(1), 2) = "00" Or Val(TxtExtenso(1)) < 100) Then
                            If Val(TxtExtenso(3)) > 0 Then
                                TxtExtenso2(3) = TxtExtenso2(3) & "e "
                            End If
                            If Val(TxtExtenso(3)) = 0 And Val(TxtExtenso(4)) > 0 Then
                                TxtExtenso2(4) = TxtExtenso2(4) & "e "
                            End If
                            If Val(TxtExtenso(3)) = 0 And Val(TxtExtenso(4)) = 0 Then
                                TxtExtenso2(5) = TxtExtenso2(5) & "e "
                            End If
                        End If
                    End If

                End If
            End If

            ' A scale word is appended only when its group produced text, so all-zero groups
            ' contribute neither words nor scale.
            TxtCentena = Centena(TxtExtenso(i))
            TxtReturn = TxtReturn & TxtCentena

            If TxtCentena <> "" Then
                TxtReturn = TxtReturn & TxtExtenso2(i)
            End If
        Next

        ' Cents are always two characters by this point, so Dezena receives a complete
        ' tens-and-units pair.
        TxtDezena = Dezena(VlCentavos)

        ' With no integer part only the cents are spoken. "Centavo" is singular only when the
        ' cents value is exactly 1.
        If Int(NumValor) = 0 Then
            TxtReturn = TxtReturn & TxtDezena & IIf(Val(VlCentavos) > 1, " Centavos", " Centavo")
        End If

        If Int(NumValor) = 1 Then
            If Val(VlCentavos) = 0 Then
                TxtReturn = TxtReturn & " Real"
            Else
                TxtReturn = TxtReturn & " Real e " & TxtDezena & IIf(Val(VlCentavos) > 1, " Centavos", " Centavo")
            End If
        End If

        If Int(NumValor) > 1 Then
            If Val(VlCentavos) = 0 Then
                TxtReturn = TxtReturn & " Reais"
            Else
                TxtReturn = TxtReturn & " Reais e " & IIf(Val(VlCentavos) > 1, TxtDezena & " Centavos", TxtDezena & " Centavo")
            End If
        End If
        Return TxtReturn

    End Function

    ''' <summary>
    ''' Expects two digit characters. A leading "1" selects a teen word; otherwise it builds the
    ''' tens word plus "e" and the unit. For example "07" gives "Sete" and "20" gives "Vinte".
    ''' </summary>
    Public Function Dezena(ByVal TxtDezena)
        Dim StrDezena As String = ""
        Dim intUnidade As Integer

        If Val(Left(TxtDezena, 1)) = 1 Then

            Select Case Val(TxtDezena)
                Case 10 : StrDezena = "Dez"
                Case 11 : StrDezena = "Onze"
                Case 12 : StrDezena = "Doze"
                Case 13 : StrDezena = "Treze"
                Case 14 : StrDezena = "Quatorze"
                Case 15 : StrDezena = "Quinze"
                Case 16 : StrDezena = "Dezesseis"
                Case 17 : StrDezena = "Dezessete"
                Case 18 : StrDezena = "Dezoito"
                Case 19 : StrDezena = "Dezenove"
            End Select

        Else

            Select Case Val(Left(TxtDezena, 1))
                Case 2 : StrDezena = "Vinte "
                Case 3 : StrDezena = "Trinta "
                Case 4 : StrDezena = "Quarenta "
                Case 5 : StrDezena = "Cinquenta "
                Case 6 : StrDezena = "Sessenta "
                Case 7 : StrDezena = "Setenta "
                Case 8 : StrDezena = "Oitenta "
                Case 9 : StrDezena = "Noventa "
            End Select
            intUnidade = Val(Right(TxtDezena, 1))
            If Val(Left(TxtDezena, 1)) <> 0 Then
                If intUnidade <> 0 Then
                    StrDezena = StrDezena & "e "
                Else
                    ' For exact tens the trailing space of the tens word is dropped, because no
                    ' unit follows.
                    StrDezena = Left(StrDezena, Len(StrDezena) - 1)
                End If
            End If
            StrDezena = StrDezena & Unidade(Right(TxtDezena, 1))

        End If
        Dezena = StrDezena
    End Function

    ''' <summary>
    ''' Downloads the whole response into memory and returns it as a MemoryStream, or Nothing on any
    ''' exception. The proxy bypasses local addresses and sends the given credentials.
    ''' </summary>
    Public Function DownloadFile(ByVal pArquivoOrigem As String, Optional ByVal pProxy As Boolean = False, Optional ByVal pProxyHost As String = "", Optional ByVal pProxyUser As String = "", Optional ByVal pProxyPass As String = "") As System.IO.Stream
        Try
            Dim NovoPedido As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(pArquivoOrigem), System.Net.HttpWebRequest)

            If pProxy Then
                Dim objProxy As New System.Net.WebProxy(pProxyHost, True, Nothing, New System.Net.NetworkCredential(pProxyUser, pProxyPass))
                NovoPedido.Proxy = objProxy
            End If

            Dim NovaResposta As System.Net.HttpWebResponse = DirectCast(NovoPedido.GetResponse(), System.Net.HttpWebResponse)

            Dim FluxoLeitura As System.IO.Stream = NovaResposta.GetResponseStream()
            FluxoLeitura.ReadTimeout = 10000
            ' When the server sends no Content-Length, the body is first read completely into
            ' memory so its length is known before the buffer is sized.
            If NovaResposta.ContentLength < 0 Then FluxoLeitura = LerAteOFim(FluxoLeitura)
            ' VB array syntax gives an upper bound, so the buffer holds one byte more than the
            ' length. For Content-Length 1000 the array has 1001 bytes, and the loop ends when
            ' Read returns 0.
            Dim Dados As Byte() = New Byte(CInt(If(NovaResposta.ContentLength < 0, FluxoLeitura.Length, NovaResposta.ContentLength))) {}
            Dim TamanhoBuffer As Integer = Dados.Length
            Dim Lidos As Integer = 0

            While TamanhoBuffer > 0
                ' Reads as much as the stream hands over at a time. Lidos marks the offset for the
                ' next chunk, so chunks are placed one after another.
                Dim lidos_tmp As Integer = FluxoLeitura.Read(Dados, Lidos, TamanhoBuffer)
                If lidos_tmp = 0 Then
                    Exit While
                End If

                Lidos += lidos_tmp
                TamanhoBuffer = TamanhoBuffer - lidos_tmp
                ' DoEvents keeps the window responsive between chunks. Each read also gives up
                ' after the 10-second ReadTimeout.
                System.Windows.Forms.Application.DoEvents()
            End While
            NovaResposta.Close()

            ' Only the Lidos bytes actually received are wrapped, so the spare byte at the end of
            ' the buffer is left out.
            DownloadFile = New System.IO.MemoryStream(Dados, 0, Lidos)

        Catch ex As Exception
            DownloadFile = Nothing
        End Try
    End Function

    ' Function - DownloadFile
    ' Description - Faz o download de um determinado arquivo da internet
    ' Params - pArquivoOrigem - Caminho do arquivo na internet
    '          pArquivoDestino - Caminho do arquivo de destino
    '          pProgressBar - Ponteiro para um controle ProgressBar para controle do downlado
    '          pProxy - (Opcional)Se utiliza proxy ou não
    '          pProxyHost - (Opcional)Hostname ou IP do servidor de proxy
    '          pProxyUser - (Opcional)Usuário do servidor de proxy
    '          pProxyPass - (Opcional)Senha do servidor de proxy
    Public Function DownloadFile(ByVal pArquivoOrigem As String, ByVal pArquivoDestino As String, Optional ByRef pProgressBar As System.Windows.Forms.ProgressBar = Nothing, Optional ByRef pLabelArquivo As System.Windows.Forms.Label = Nothing, Optional ByRef pLabelProgresso As System.Windows.Forms.Label = Nothing, Optional ByVal pProxy As Boolean = False, Optional ByVal pProxyHost As String = "", Optional ByVal pProxyUser As String = "", Optional ByVal pProxyPass As String = "") As String
        ' Same download as the overload above, but the bytes are written to pArquivoDestino and
        ' progress is shown in the optional controls. It returns "" on success or the exception
        ' message on failure.
        Try
            Dim NovoPedido As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(pArquivoOrigem), System.Net.HttpWebRequest)

            If pProxy Then
                Dim objProxy As New System.Net.WebProxy(pProxyHost, True, Nothing, New System.Net.NetworkCredential(pProxyUser, pProxyPass))
                NovoPedido.Proxy = objProxy
            End If

            Dim NovaResposta As System.Net.HttpWebResponse = DirectCast(NovoPedido.GetResponse(), System.Net.HttpWebResponse)

            Dim FluxoLeitura As System.IO.Stream = NovaResposta.GetResponseStream()
            FluxoLeitura.ReadTimeout = 10000
            If NovaResposta.ContentLength < 0 Then FluxoLeitura = LerAteOFim(FluxoLeitura)
            Dim Dados As Byte() = New Byte(CInt(If(NovaResposta.ContentLength < 0, FluxoLeitura.Length, NovaResposta.ContentLength))) {}
            Dim TamanhoBuffer As Integer = Dados.Length
            Dim Lidos As Integer = 0

            'Controle da progress bar
            If pProgressBar IsNot Nothing Then
                pProgressBar.Minimum = Lidos
                ' Because the buffer is one byte larger than the content, this Maximum equals the
                ' content length, which is also the final Lidos for a complete download.
                pProgressBar.Maximum = TamanhoBuffer - 1
            End If
            If pLabelArquivo IsNot Nothing Then pLabelArquivo.Text = "Baixando arquivo '" & System.IO.Path.GetFileName(pArquivoDestino) & "'..."
            ' Lidos + TamanhoBuffer − 1 stays equal to the total content length throughout, so the
            ' label always shows received bytes out of the same total.
            If pLabelProgresso IsNot Nothing Then pLabelProgresso.Text = "Progresso: " & Format(Lidos, "###,###,###,###") & " de " & Format(Lidos + TamanhoBuffer - 1, "###,###,###,###") & " bytes."

            While TamanhoBuffer > 0
                Dim lidos_tmp As Integer = FluxoLeitura.Read(Dados, Lidos, TamanhoBuffer)
                If lidos_tmp = 0 Then
                    Exit While
                End If

                Lidos = Lidos + lidos_tmp
                TamanhoBuffer = TamanhoBuffer - lidos_tmp

                'Controle da progress bar
                If pProgressBar IsNot Nothing Then pProgressBar.Value = Lidos
                If pLabelArquivo IsNot Nothing Then pLabelArquivo.Text = "Baixando arquivo '" & System.IO.Path.GetFileName(pArquivoDestino) & "'..."
                If pLabelProgresso IsNot Nothing Then pLabelProgresso.Text = "Progresso: " & Format(Lidos, "###,###,###,###") & " de " & Format(Lidos + TamanhoBuffer - 1, "###,###,###,###") & " bytes."

                System.Windows.Forms.Application.DoEvents()
            End While

            ' Cria as pastas, caso não exista, antes de gravar o arquivo no destino
            CriarPastas(pArquivoDestino)

            ' Grava o arquivo no destino
            Dim FluxoEscrita As New IO.FileStream(pArquivoDestino, IO.FileMode.Create, IO.FileAccess.Write)
            ' FileMode.Create overwrites any existing file, and only the bytes actually received
            ' are written.
            FluxoEscrita.Write(Dados, 0, Lidos)

            'Finaliza o processo
            FluxoLeitura.Close()
            FluxoEscrita.Close()
            DownloadFile = ""

        Catch ex As Exception
            DownloadFile = ex.Message
        End Try
    End Function

    ' Function - LerAteOFim
    ' Description - Lê uma resposta sem tamanho informado (Content-Length) até o fim e a devolve em memória
    Private Function LerAteOFim(ByVal pFluxo As System.IO.Stream) As System.IO.Stream
        ' Copies the whole source into memory and closes the source.
        Dim FluxoMemoria As New System.IO.MemoryStream
        pFluxo.CopyTo(FluxoMemoria)
        pFluxo.Close()
        ' Rewinds to the start so the caller's Read loop receives the data from the first byte.
        FluxoMemoria.Position = 0
        Return FluxoMemoria
    End Function

    ''' <summary>
    ''' Creates every missing folder on the path to a file, one level at a time. For
    ''' "C:\dados\fatg\arq.xml" it checks "C:\", then "C:\dados\", then "C:\dados\fatg\". Only
    ''' backslash is treated as a separator.
    ''' </summary>
    Public Sub CriarPastas(ByVal pCaminho As String)
        Dim strTemp As String = ""
        For Each p In Split(System.IO.Path.GetDirectoryName(pCaminho), "\")
            strTemp = strTemp & p & "\"
            If Not System.IO.Directory.Exists(strTemp) Then
                System.IO.Directory.CreateDirectory(strTemp)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Names a group of up to three digits. Each pass of the loop shortens NumText: three digits
    ''' give the hundreds word and leave two, two digits go to Dezena and leave nothing. For example
    ''' "305" gives "Trezentos e Cinco".
    ''' </summary>
    Public Function Centena(ByVal NumText)
        Dim TxtReturn As String = ""
        Dim i As Integer
        If Val(NumText) > 0 Then
            ' The loop bound is taken once from the starting length, so the Select below sees the
            ' shorter NumText on each pass. An empty NumText matches no case.
            For i = 1 To Len(NumText)
                Select Case Len(NumText)
                    Case 3
                        If Val(NumText) > 99 Then
                            Select Case CInt(Val(Left(NumText, 1)))
                                ' Exactly 100 is "Cem"; 101 to 199 use "Cento".
                                Case 1 : If Right(NumText, 2) = "00" Then TxtReturn = "Cem " Else TxtReturn = "Cento "
                                Case 2 : TxtReturn = "Duzentos "
                                Case 3 : TxtReturn = "Trezentos "
                                Case 4 : TxtReturn = "Quatrocentos "
                                Case 5 : TxtReturn = "Quinhentos "
                                Case 6 : TxtReturn = "Seiscentos "
                                Case 7 : TxtReturn = "Setecentos "
                                Case 8 : TxtReturn = "Oitocentos "
                                Case Else : TxtReturn = "Novecentos "
                            End Select
                            ' The digits are compared as text. "e " is added only if the last two
                            ' are not "00"; otherwise the trailing space is trimmed, so "200"
                            ' gives "Duzentos".
                            TxtReturn = IIf(Right(NumText, 2) > "00", TxtReturn & "e ", Left(TxtReturn, Len(TxtReturn) - 1))
                        End If
                        NumText = Right(NumText, 2)
                    Case 2
                        TxtReturn = TxtReturn & Dezena(NumText)
                        NumText = ""
                    Case 1
                        ' Reached only when the group itself is a single digit, as can happen for
                        ' the leftmost group.
                        TxtReturn = Unidade(NumText)
                End Select
            Next
        End If
        Centena = TxtReturn
    End Function

    ''' <summary>
    ''' Maps "1" to "9" to their names. Zero or anything else gives "", so an empty unit adds
    ''' nothing to a tens word.
    ''' </summary>
    Public Function Unidade(ByVal TxtUnidade)
        Select Case Val(TxtUnidade)
            Case 1 : Unidade = "Um"
            Case 2 : Unidade = "Dois"
            Case 3 : Unidade = "Três"
            Case 4 : Unidade = "Quatro"
            Case 5 : Unidade = "Cinco"
            Case 6 : Unidade = "Seis"
            Case 7 : Unidade = "Sete"
            Case 8 : Unidade = "Oito"
            Case 9 : Unidade = "Nove"
            Case Else : Unidade = ""
        End Select
    End Function

    ' Function - removeSpecialChar
    ' Description - Remove os caracteres especiais de uma string
    ' Params - strString - String a ser tratada
    Public Function removeSpecialChar(ByVal strString As String) As String
        ' The two strings are matched by position: the character at position n in strComAcento
        ' becomes the character at position n in strSemAcento. Both must keep the same length and
        ' order.
        Dim strComAcento As String = "àáâãäèéêëìíîïòóôõöùúûüÀÁÂÃÄÈÉÊËÌÍÎÒÓÔÕÖÙÚÛÜçÇñÑ°ºª"
        Dim strSemAcento As String = "aaaaaeeeeiiiiooooouuuuAAAAAEEEEIIIOOOOOUUUUcCnNooa"
        Dim strSaida As String = ""
        Dim charTemp As String = ""
        Dim posChar As Integer = 0
        If strString = "" Then Return strString
        For i = 1 To Len(strString)

            charTemp = Mid(strString, i, 1)
            ' InStr is case-sensitive here, so 'Ç' and 'ç' have separate entries. A character not
            ' in the table is copied unchanged, so "Ação nº" becomes "Acao no".
            posChar = InStr(strComAcento, charTemp)
            If (posChar > 0) Then charTemp = Mid(strSemAcento, posChar, 1)
            strSaida = strSaida & charTemp
        Next
        Return strSaida
    End Function

    ' Function - getCodMunicipio
    ' Description - Retorna o código IBGE do município
    ' Date - 14/01/2009
    Public Function getCodMunicipio(ByVal strMunicipio As String, ByVal strUf As String) As String
        ' The integer -1 is returned through the String result as "-1", the same marker used below
        ' for not found.
        If strMunicipio Is Nothing Or strUf Is Nothing Then Return -1

        ' LIKE without wildcards matches the whole name. The inputs are trimmed and escaped first.
        Dim strSql As String = "SELECT `cod_municipio` FROM `cod_uf_municipio` " & _
                               "WHERE `nome_municipio` LIKE('" & escapaSql(strMunicipio.Trim) & "') " & _
                               "AND `uf` LIKE('" & escapaSql(strUf.Trim) & "') "
        Dim rst As New Recordset()
        If Consultar(strSql, rst) Then
            ' The result counts only when exactly one row matches. Zero rows or an ambiguous name
            ' both give "-1".
            If rst.RecordCount = 1 Then
                Return (rst.Fields("cod_municipio").Value)
            Else
                Return "-1"
            End If
        Else
            Return "-1"
        End If
    End Function

    ' Function - getCodUf
    ' Description - Retorna o código IBGE da UF
    ' Date - 14/01/2009
    Public Function getCodUf(ByVal strUf As String) As String
        ' DISTINCT collapses the many municipality rows of one UF into a single code, so a valid
        ' UF yields exactly one row.
        Dim strSql As String = "SELECT DISTINCT(`cod_uf`) FROM `cod_uf_municipio` " & _
                               "WHERE `uf` LIKE('" & escapaSql(strUf.Trim) & "') "
        Dim rst As New Recordset()
        If Consultar(strSql, rst) Then
            If rst.RecordCount = 1 Then
                Return (rst.Fields("cod_uf").Value)
            Else
                Return "-1"
            End If
        Else
            Return "-1"
        End If
    End Function

    ' Sub - SetButtonMouseEnterLeaveAppearance
    ' Description - Seta a aparencia do botão quando é passado o mouse por cima dele
    ' Date - 14/01/2009
    Public Sub SetButtonMouseEnterLeaveAppearance(ByVal pButton As System.Windows.Forms.Button, ByVal pEntering As Boolean)
        If pEntering Then
            ' On mouse enter the border is set to a fixed blue. On leave it returns to the system
            ' Control colour. The border colour only shows on buttons whose FlatStyle is Flat.
            pButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(255, 51, 153, 255)
        Else
            pButton.FlatAppearance.BorderColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        End If
    End Sub

    Public Function getCabecalhoRelatorio(ByVal strNomeRelatorio As String) As Recordset
        Dim rs As New Recordset
        ' Returns every company column plus the report name as an extra `nome_relatorio` column,
        ' ready for a report header. The recordset is returned open, or Nothing when the company
        ' table is empty.
        Call Consultar("SELECT *, '" & escapaSql(strNomeRelatorio) & "' AS `nome_relatorio` FROM `empresa` ", rs)
        If rs.RecordCount > 0 Then
            Return rs
        Else
            Return Nothing
        End If
    End Function

    ' Sub - checkAllListViewItens
    ' Description - Checka todos os itens de um controle ListView
    ' Date - 22/06/2009
    Public Sub checkAllListViewItens(ByRef lvListView As System.Windows.Forms.ListView)
        For i = 0 To lvListView.Items.Count - 1
            lvListView.Items(i).Checked = True
        Next i
    End Sub

    ' Sub - unCheckAllListViewItens
    ' Description - Deselecciona todos os itens de um controle ListView
    ' Date - 22/06/2009
    Public Sub unCheckAllListViewItens(ByRef lvListView As System.Windows.Forms.ListView)
        For i = 0 To lvListView.Items.Count - 1
            lvListView.Items(i).Checked = False
        Next i
    End Sub

    ' Sub - checkAllListBoxItens
    ' Description - Checka todos os itens de um controle ListBox
    ' Date - 22/06/2009
    Public Sub checkAllListBoxItens(ByRef clbListBox As System.Windows.Forms.CheckedListBox)
        For i = 0 To clbListBox.Items.Count - 1
            clbListBox.SetItemChecked(i, True)
        Next i
    End Sub

    ' Sub - unCheckAllListBoxItens
    ' Description - Deselecciona todos os itens de um controle ListBox
    ' Date - 22/06/2009
    Public Sub unCheckAllListBoxItens(ByRef clbListBox As System.Windows.Forms.CheckedListBox)
        For i = 0 To clbListBox.Items.Count - 1
            clbListBox.SetItemChecked(i, False)
        Next i
    End Sub

    ' Function - getNomeCliente
    ' Description - Retorna o nome de um cliente
    ' Date - 23/07/2009
    Public Function getNomeCliente(ByVal intIdCliente As Integer) As String
        Dim rs As New Recordset
        If Consultar("SELECT `nome` FROM `clientes` WHERE `id` = " & intIdCliente & " ", rs) Then
            If rs.RecordCount > 0 Then
                Return rs.Fields("nome").Value
            Else
                ' A missing client gives this message text as the result, so callers cannot tell
                ' it apart from a real name unless they compare against it.
                Return "Cliente não localizado!"
            End If
        Else
            Return "Cliente não localizado!"
        End If
    End Function

    ' Function - getUfCliente
    ' Description - Retorna a UF de um cliente
    ' Date - 23/07/2009
    Public Function getUfCliente(ByVal intIdCliente As Integer) As String
        Dim rs As New Recordset
        If Consultar("SELECT `uf` FROM `clientes` WHERE `id` = " & intIdCliente & " ", rs) Then
            If rs.RecordCount > 0 Then
                Return rs.Fields("uf").Value
            Else
                ' "XX" marks an unknown UF, both when the client is missing and when the query
                ' fails.
                Return "XX"
            End If
        Else
            Return "XX"
        End If
    End Function

    ' Function - getUfEmpresa
    ' Description - Retorna a UF da empresa
    ' Date - 23/07/2009
    Public Function getUfEmpresa() As String
        Dim rs As New Recordset
        If Consultar("SELECT `uf` FROM `empresa` ", rs) Then
            ' The company table must hold exactly one row; otherwise "XX" is returned.
            If rs.RecordCount = 1 Then
                Return rs.Fields("uf").Value
            Else
                Return "XX"
            End If
        Else
            Return "XX"
        End If
    End Function

    Public Function calcPisCofinsIcms(ByVal base As Double, ByVal indicePis As Double, ByVal indiceCofins As Double, ByVal indiceIcms As Double, ByVal tipo As String) As Double
        ' Same gross-up as calculaPisCofins, now with ICMS in the divisor too. With base 1000, PIS
        ' 1.65, COFINS 7.6 and ICMS 18, the base is about 1374.57. This gives ICMS about 247.42,
        ' PIS about 22.68 and COFINS about 104.47, unrounded. Any other tipo returns 0.
        Dim baseCalculo As Double = (base * (1 + (indicePis + indiceCofins + indiceIcms) / (100 - (indicePis + indiceCofins + indiceIcms))))

        Select Case tipo
            Case "ICMS"
                Return (baseCalculo * (indiceIcms / 100))

            Case "PIS"
                Return (baseCalculo * (indicePis / 100))

            Case "COFINS"
                Return (baseCalculo * (indiceCofins / 100))

        End Select
    End Function

    ' Function - getNomeContaContabil
    ' Description- Retorna o nome de uma conta contábil
    ' Date - 26/07/2011
    Public Function getNomeContaContabil(ByVal strConta As String) As String
        Dim strSql As String = ""
        Dim rs As New Recordset

        ' The chart of accounts lives in another schema whose name comes from the
        ' `contab.bancoDados` setting. The accented column is aliased to `descricao` so it can be
        ' read by a plain name.
        strSql = "SELECT TRIM(`DESCRIÇÃO`) AS `descricao` FROM `" & getConfig("contab.bancoDados") & "`.`ctb_plano_contas` " & _
                 "WHERE `CONTA` = '" & escapaSql(strConta) & "' "

        ' There are three distinct results: the trimmed description, a "not registered" message,
        ' or a query-error message.
        If Consultar(strSql, rs) Then
            If rs.RecordCount > 0 Then
                Return (rs.Fields("descricao").Value)
            Else
                Return ("Conta não cadastrada!")
            End If
        Else
            Return ("Erro ao pesquisar a descrição da conta!")
        End If
    End Function

    ' Function - GetProxyStatus
    ' Description - Retorna o status do proxy (ativo ou inativo)
    ' Date - 23/11/2011
    Public Function GetProxyStatus() As Boolean
        ' All proxy settings are read from one per-user registry key that includes nomeSistema. A
        ' missing value falls back to "0", which CBool turns into False.
        Return CBool(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\Proxy", "ProxyAtivo", "0"))
    End Function

    ' Function - GetProxyHost
    ' Description - Retorna o hostname/IP do proxy
    ' Date - 23/11/2011
    Public Function GetProxyHost() As String
        ' Host, port, user and password are returned as stored strings, and an empty string is the
        ' default when the value is absent.
        Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\Proxy", "ProxyHostname", ""))
    End Function

    ' Function - GetProxyPort
    ' Description - Retorna a porta do proxy
    ' Date - 23/11/2011
    Public Function GetProxyPort() As String
        Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\Proxy", "ProxyPort", ""))
    End Function

    ' Function - GetProxyUser
    ' Description - Retorna o usuário de autenticação do proxy
    ' Date - 23/11/2011
    Public Function GetProxyUser() As String
        Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\Proxy", "ProxyUsername", ""))
    End Function

    ' Function - GetProxyPass
    ' Description - Retorna a senha de autenticação do proxy
    ' Date - 23/11/2011
    Public Function GetProxyPass() As String
        Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Fornecedor Exemplo\" & nomeSistema & "\Proxy", "ProxyPassword", ""))
    End Function

    ' Sub - setListViewColumnWidth
    ' Description - Define a largura de uma coluna de um listView de acordo com o conteúdo de maior tamanho
    ' Date - 03/02/2012
    Public Sub setListViewColumnWidth(ByRef pListView As System.Windows.Forms.ListView)
        ' Each column is measured twice, once by header and once by content, and kept at the wider
        ' width. A header of 80 pixels with content of 120 ends at 120.
        For i = 0 To pListView.Columns.Count - 1
            Dim intMaxWidth As Integer = 0

            Dim intConteudo As Integer = 0
            pListView.Columns(i).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            intMaxWidth = pListView.Columns(i).Width
            pListView.Columns(i).AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            intConteudo = pListView.Columns(i).Width
            If intMaxWidth < intConteudo Then intMaxWidth = intConteudo
            pListView.Columns(i).Width = intMaxWidth
        Next
    End Sub

    ' Function - getDescricaoCfop
    ' Description - Retorna o valor de um código CFOP
    ' Date - 27/02/2012
    Public Function getDescricaoCfop(ByVal pCfop As Integer) As String
        Dim rs As New Recordset
        Dim strSql As String = "SELECT `descricao` FROM `cfop` WHERE `cfop` = " & pCfop & " "
        If Consultar(strSql, rs) Then
            ' Only an exact single match returns the description. Anything else gives "".
            If rs.RecordCount = 1 Then
                Return rs.Fields("descricao").Value
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    ' Sub - setTabelaPesquisa
    ' Description - (Re)Cria a tabela de pesquisa
    ' Date - 29/02/2012
    Public Sub setTabelaPesquisa()
        ' Rebuilds the search metadata table from scratch: it drops it if present, creates it, and
        ' inserts a fixed set of rows. Any rows edited or added to `pesquisa` are lost each time
        ' this runs.
        Dim strSql As String = ""
        Dim rs As New Recordset

        strSql = "SELECT COUNT(*) AS `qtde` FROM `information_schema`.`TABLES` " & _
                 "WHERE `TABLE_SCHEMA` = '" & strBancoDados & "' AND `TABLE_NAME` = 'pesquisa' "
        ' information_schema is checked first so DROP runs only when the table exists in the
        ' current database.
        If Consultar(strSql, rs) Then
            If rs.Fields("qtde").Value = 1 Then
                Call Executar("DROP TABLE `pesquisa` ", True)
            End If
            rs.Close()
        End If

        strSql = "CREATE TABLE `pesquisa` ("
        strSql = strSql & "`tabela` varchar(50) default NULL COMMENT 'Nome da tabela de origem do campo',"
        strSql = strSql & "`campo` varchar(50) default '' COMMENT 'Nome do Campo',"
        strSql = strSql & "`descricao` varchar(100) default NULL COMMENT 'Descrição do campo',"
        strSql = strSql & "`filtro` char(1) NOT NULL default 'N' COMMENT 'É filtro? S=Sim N=Não',"
        strSql = strSql & "`coluna` char(1) NOT NULL default 'N' COMMENT 'É coluna? S=Sim N=Não',"
        strSql = strSql & "`formato` varchar(50) default NULL COMMENT 'Formato do campo',"
        strSql = strSql & "`tipo_pesquisa` char(1) NOT NULL default 'P' COMMENT 'Tipo de Pesquisa I=Inteira ou P=Parcial',"
        strSql = strSql & "`tamanho_coluna` int(11) default NULL COMMENT 'Tamanho da coluna',"
        strSql = strSql & "`alinhamento` char(1) default 'E' COMMENT 'Alinhamento da Coluna Direita, Esquerda, Centralizada',"
        strSql = strSql & "`ordem` int(11) default NULL COMMENT 'Ordem dos campos na tela',"
        ' The unique key on (tabela, campo) means each field can be listed only once per table.
        strSql = strSql & "UNIQUE KEY `un_pes_padrao` (`tabela`,`campo`)"
        strSql = strSql & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COMMENT='Tabela de informações da Pesquisa Padrão' "
        Call Executar(strSql, True)

        ' Each row is sent as its own INSERT with this shared prefix. Within each table, `ordem`
        ' numbers the screen order starting at 1. filtro and coluna use S/N, tipo_pesquisa P means
        ' partial, and alinhamento D/E means right/left.
        strSql = "INSERT  INTO `pesquisa`(`tabela`,`campo`,`descricao`,`filtro`,`coluna`,`formato`,`tipo_pesquisa`,`tamanho_coluna`,`alinhamento`,`ordem`) VALUES "
        Call Executar(strSql & "('bancos','id','Número','S','S',NULL,'P',50,'D',1);", True)
        Call Executar(strSql & "('bancos','nome','Nome','S','S',NULL,'P',100,'E',2);", True)
        Call Executar(strSql & "('bancos','agencia','Agência','S','S',NULL,'P',100,'E',3);", True)
        Call Executar(strSql & "('bancos','conta','Conta Corrente','S','S',NULL,'P',100,'E',4);", True)
        Call Executar(strSql & "('bancos','digito','Dígito','N','S',NULL,'P',100,'E',5);", True)
        Call Executar(strSql & "('bancos','final_conta_contabil','Conta Contábil','S','S',NULL,'P',100,'E',6);", True)
        Call Executar(strSql & "('clientes','id','Código','S','S',NULL,'P',50,'D',1);", True)
        Call Executar(strSql & "('clientes','nome','Razão Social','S','S',NULL,'P',100,'E',2);", True)
        Call Executar(strSql & "('clientes','cnpj','CNPJ','S','S',NULL,'P',100,'E',3);", True)
        Call Executar(strSql & "('clientes','ie','Inscrição Estadual','N','S',NULL,'P',100,'E',4);", True)
        Call Executar(strSql & "('clientes','endereco','Endereço','N','S',NULL,'P',100,'E',5);", True)
        Call Executar(strSql & "('clientes','numero','Número','N','S',NULL,'P',100,'E',6);", True)
        Call Executar(strSql & "('clientes','cep','CEP','N','S',NULL,'P',100,'E',7);", True)
        Call Executar(strSql & "('clientes','complemento','Complemento','N','S',NULL,'P',100,'E',8);", True)
        Call Executar(strSql & "('clientes','bairro','Bairro','N','S',NULL,'P',100,'E',9);", True)
        Call Executar(strSql & "('clientes','municipio','Município','S','S',NULL,'P',100,'E',10);", True)
        Call Executar(strSql & "('clientes','uf','UF','S','S',NULL,'P',100,'E',11);", True)
        Call Executar(strSql & "('clientes','data_alteracao','Data de Alteração','N','S',NULL,'P',100,'E',12);", True)
        Call Executar(strSql & "('contatos','id','Código','S','S',NULL,'P',50,'D',1);", True)
        Call Executar(strSql & "('contatos','nome','Nome','S','S',NULL,'P',100,'E',2);", True)
        Call Executar(strSql & "('contatos','email','E-mail','S','S',NULL,'P',100,'E',3);", True)
        Call Executar(strSql & "('contatos','endereco','Endereço','S','S',NULL,'P',100,'E',4);", True)
        Call Executar(strSql & "('contatos','cep','CEP','N','S',NULL,'P',100,'E',5);", True)
        Call Executar(strSql & "('contatos','cidade','Município','S','S',NULL,'P',100,'E',6);", True)
        Call Executar(strSql & "('contatos','uf','UF','N','S',NULL,'P',100,'E',7);", True)
        Call Executar(strSql & "('contatos','telefone','Telefone Fixo','N','S',NULL,'P',100,'E',8);", True)
        Call Executar(strSql & "('contatos','celular','Telefone Celular','N','S',NULL,'P',100,'E',9);", True)
        Call Executar(strSql & "('contatos','fax','Fax','N','S',NULL,'P',100,'E',10);", True)
        Call Executar(strSql & "('contatos','data_alteracao','Data de Alteração','N','S',NULL,'P',100,'E',11);", True)
        ' These entries name tables qualified with the strPrefixoTabelas schema, unlike the rows
        ' above.
        Call Executar(strSql & "('" & strPrefixoTabelas & ".permissao_menu','id_permissao','Código','S','S',NULL,'P',50,'D',1);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".permissao_menu','descricao','Descrição','S','S',NULL,'P',100,'E',2);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','id','Código','S','S',NULL,'P',50,'D',1);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','nome','Nome Completo','S','S',NULL,'P',100,'E',2);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','login','Login','S','S',NULL,'P',100,'E',3);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','administrador','Administrador','N','S',NULL,'P',100,'E',4);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','perfil_menu','Perfil de Acesso Aos Menus','S','S',NULL,'P',100,'E',5);", True)
        Call Executar(strSql & "('" & strPrefixoTabelas & ".usuarios','ultimo_acesso','Data do Último Acesso','N','S',NULL,'P',100,'E',6);", True)
        ' The confirmation is shown whatever the individual Executar calls reported.
        MsgBox("Concluído!", MsgBoxStyle.Information)

    End Sub

    ' Sub - RecordSetToListView
    ' Description - Popula um Controle ListView com o conteúdo de determinado RecordSet
    ' Date - 02/04/2008
    ' Params - pRecordSet   - RecordSet a ser inserido no controle ListView
    '          pListView    - Controle ListView a ser populado
    Public Sub RecordSetToListView(ByVal pRecordSet As Recordset, ByRef pListView As System.Windows.Forms.ListView, ByVal criarColunas As Boolean)
        ' When criarColunas is False the existing columns are kept, so they must match the
        ' recordset's field order.
        If criarColunas Then
            'Apaga todas as colunas
            pListView.Columns.Clear()
            'Cria as colunas de acordo com o campos do recordset
            For i = 0 To pRecordSet.Fields.Count - 1
                pListView.Columns.Add(pRecordSet.Fields.Item(i).Name)
            Next
        End If

        'Apaga todos os itens
        pListView.Items.Clear()

        ' The recordset is rewound before filling and again afterwards, so the caller gets it back
        ' positioned on the first record.
        If pRecordSet.RecordCount > 0 Then pRecordSet.MoveFirst()
        'Laço de repetição
        Try
            While Not pRecordSet.EOF
                ' The first field becomes the item text and the rest become subitems.
                ' Concatenating with "" shows NULL values as blank text.
                pListView.Items.Add(pRecordSet.Fields.Item(0).Value & "")
                For j = 1 To pRecordSet.Fields.Count - 1
                    pListView.Items(pListView.Items.Count - 1).SubItems.Add(pRecordSet.Fields.Item(j).Value & "")
                Next
                'Move pr próximo registro
                pRecordSet.MoveNext()
            End While
        Catch ex As Exception
            ' A failure part-way leaves the rows added so far in the list and reports the error in
            ' a message box.
            MsgBox(ex.Message)

        End Try

        If pRecordSet.RecordCount > 0 Then pRecordSet.MoveFirst()

    End Sub

    ' Function - FormatCentroCusto
    ' Description - Formata uma conta de acordo com o centro de custo especificado
    ' Date - 30/07/2014
    Public Function FormatCentroCusto(ByVal conta As String) As String
        ' Inserts the dots of a mask read from `parametros`.`param_sistemas` into a string of
        ' digits. Input that is empty, or already has '.' as its fourth character, is returned as
        ' it is.
        Dim estruturaConta As String = ""
        Dim rs As New Recordset
        ' If the query fails or returns other than one row, the mask stays "" and the digits are
        ' copied without dots.
        If Consultar("SELECT DISTINCT `valor_parametro` FROM `parametros`.`param_sistemas` WHERE `nome_parametro` = 'BALANCETE_FINANCEIRO_ESTRUTURA' ", rs) Then
            If rs.RecordCount = 1 Then
                estruturaConta = rs.Fields("valor_parametro").Value
            Else
                estruturaConta = ""
            End If
        End If

        Dim contaSaida As String = ""
        Dim contador, i As Integer
        If Trim(conta) <> "" And Trim(Mid(conta, 4, 1)) <> "." Then
            contador = 1
            For i = 1 To Len(conta)
                ' contador walks the mask alongside the digits. At a '.' the dot and the next
                ' digit are emitted together and the mask advances two places. With mask
                ' "9.99.999", "123456" becomes "1.23.456".
                If Trim(Mid(estruturaConta, contador, 1)) = "." Then
                    contaSaida = contaSaida & "." & Mid(conta, i, 1)
                    contador = contador + 2
                ElseIf Asc(Trim(Mid(conta, i, 1))) < 48 Or Asc(Trim(Mid(conta, i, 1))) > 57 Then
                    ' Any character that is not a digit makes the whole result "".
                    Return ""
                Else
                    contaSaida = contaSaida & Mid(conta, i, 1)
                    contador = contador + 1
                End If
            Next
            Return Trim(contaSaida)
        Else
            Return conta
        End If
    End Function

    ' Sub - CarregaCfopAtivo
    ' Description - Carrega os dados da tabela de CFOP (apenas os dados cujo campo 'ativo' sejam iguais a 'S')
    ' Date - 10/03/2017
    Public Sub CarregaCfopAtivo(ByRef pComboBox As System.Windows.Forms.ComboBox, ByVal pCfopRange As Integer)
        Dim strSql As String = ""
        Dim rst As New Recordset

        ' The range covers one thousand codes, so pCfopRange 5 selects CFOPs 5000 to 5999. Group
        ' headings (`GRUPO`) and active codes come out in code order.
        strSql = "SELECT `cfop`, `descricao`, `ativo` FROM `cfop` " & _
                 "WHERE `ativo` IN ('S', 'GRUPO') " & _
                 "AND cfop BETWEEN " & pCfopRange * 1000 & " AND " & ((pCfopRange + 1) * 1000) - 1 & " " & _
                 "ORDER BY `cfop` "

        If Consultar(strSql, rst) Then
            If rst.RecordCount > 0 Then
                ' The combo is cleared only when rows came back, so an empty result leaves its
                ' previous items in place.
                pComboBox.Items.Clear()
            End If
            While Not rst.EOF
                If rst.Fields("ativo").Value = "GRUPO" Then
                    ' Each group heading is framed by dashed lines. A blank spacer goes before
                    ' every heading except when the list is still empty.
                    If pComboBox.Items.Count > 0 Then pComboBox.Items.Add("")
                    pComboBox.Items.Add("----------------------------------------------------------------------------------------------------")
                End If

                pComboBox.Items.Add(rst.Fields("cfop").Value & " - " & rst.Fields("descricao").Value)

                If rst.Fields("ativo").Value = "GRUPO" Then
                    pComboBox.Items.Add("----------------------------------------------------------------------------------------------------")
                End If

                rst.MoveNext()
            End While
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the characters IsNumeric accepts on their own. For example "11.222.333/0001-81"
    ''' gives "11222333000181". Nothing gives "".
    ''' </summary>
    Function GetNumericFromString(ByVal pTexto As String) As String
        If pTexto Is Nothing Then Return ""

        Dim result As String = ""
        For i = 1 To pTexto.Length
            If IsNumeric(Mid(pTexto, i, 1)) Then
                result = result & Mid(pTexto, i, 1)
            End If
        Next

        Return result
    End Function

    Public Function RegKeyExists(ByVal i_RegKey As String) As Boolean
        ' Any error raised by the calls below, such as RegRead failing on a path it cannot read,
        ' jumps to the label and gives False.
        On Error GoTo here
        Dim oShell, val
        ' WScript.Shell is created late-bound, so RegRead is resolved only at run time.
        oShell = CreateObject("WScript.Shell")
        val = oShell.RegRead(i_RegKey)
        Return True
here:
        Return False
    End Function

End Module
