' Evaluates text formulas made of numbers, quoted strings, named variables and registered
' functions. It first tokenizes the text, then turns the tokens with a shunting-yard pass into a
' postfix queue of clsAtom values, and finally reduces that queue on a value stack. Variables and
' functions live in two keyed collections that persist across calls. A formula such as "x:=2*3"
' therefore leaves its result for later formulas, and the array overload of EvalFormel can chain
' lines. The constructor fills the function table before any evaluation. GetNextToken is the
' common tokenizer for evaluation, for sign rewriting and for SplittFormel, which breaks long
' formula text into lines of limited length.
Imports Quatero.Basis.FormsCore

Public Class clsFormelParser
    Public Property Formeltext As String
    ''' <summary>
    ''' Variable table of clsAtom values keyed by variable name; as a
    ''' Microsoft.VisualBasic.Collection its keys match without regard to case, and IsVariable and
    ''' EvalFormel read values through that key.
    ''' </summary>
    Dim objVariablenCol As New Collection
    ''' <summary>
    ''' Function table keyed by FuncName; the stored instances are the ones executed, so their
    ''' Parameters collection is reused on every call.
    ''' </summary>
    Dim objFuncCol As New Collection


    ''' <summary>
    ''' Die Variable in Parsertabelle übernehmen
    ''' </summary>
    ''' <param name="VarName"></param>
    ''' <param name="Wert"></param>
    Public Sub SetVariable(VarName As String, Wert As Double)
        ' An existing entry is removed first so the name can be redefined, since Add with a key
        ' already present raises an error; errors from the lookup itself are ignored so the Add
        ' still runs.
        Try
            If objVariablenCol.Contains(VarName) Then
                objVariablenCol.Remove(VarName)
            End If
        Catch ex As Exception
        End Try
        objVariablenCol.Add(New clsAtom(Wert), VarName)
    End Sub

    ''' <summary>
    ''' Die Variable in Parsertabelle übernehmen
    ''' </summary>
    ''' <param name="VarName"></param>
    ''' <param name="Wert"></param>
    Public Sub SetVariable(VarName As String, Wert As String)
        Try
            If objVariablenCol.Contains(VarName) Then
                objVariablenCol.Remove(VarName)
            End If
        Catch ex As Exception
        End Try
        ' The True flag marks the atom as text, so "+" concatenates it and "=" compares it as a
        ' string; the value is stored without the surrounding quotes a literal carries in formula
        ' text.
        objVariablenCol.Add(New clsAtom(Wert, True), VarName)
    End Sub


    ''' <summary>
    ''' Die Funktion in Parsertabelle übernehmen
    ''' </summary>
    ''' <param name="FN"></param>
    Public Sub RegisterFunction(FN As clsFunction)
        ' A later registration with the same FuncName replaces the earlier one.
        Try
            If objFuncCol.Contains(FN.FuncName) Then
                objFuncCol.Remove(FN.FuncName)
            End If
        Catch ex As Exception
        End Try
        objFuncCol.Add(FN, FN.FuncName)
    End Sub

    ''' <summary>
    ''' Separates function arguments; the tokenizer always returns it as a single-character token,
    ''' and EvalFormel uses it to flush operators back to the enclosing "(".
    ''' </summary>
    Public Property ParameterSeperator As String = ";"

    ''' <summary>
    ''' Registration order only matters for duplicate names, where a later group would replace an
    ''' earlier function of the same FuncName.
    ''' </summary>
    Public Sub New()
        RegisterWinkelfunktionenNeugrad()
        RegisterStringFunktionen()
        RegisterSonstige()
    End Sub

    ''' <summary>
    ''' True when the top token is one of the characters + - * / ( &lt; &gt; =; Peek raises an
    ''' exception on an empty stack.
    ''' </summary>
    Private Function LastElementWarOperator(TokenStack As Stack(Of String)) As Boolean
        Dim lastElement = TokenStack.Peek
        Return InStr("+-*/(<>=", lastElement) > 0
    End Function

    ''' <summary>
    ''' token auslesen() die Formel bis zum aktuellen Token nicht Formel kürzen
    ''' </summary>
    ''' <param name="S"></param>
    ''' <returns></returns>
    Private Function sub_GetNextToken(ByRef S As String) As String
        ' Trims S, cuts one token off its front (S is ByRef and keeps the rest) and returns it: a
        ' single operator character, a quoted literal, or a run of characters up to the next stop
        ' character.
        Dim idx As Integer = 1
        S = S.Trim

        Dim MaxIndex As Integer = S.Length
        If MaxIndex > 0 Then
            ' Operators, parentheses, comparison signs and the separator are always one-character
            ' tokens, so "**" arrives as two "*" tokens that GetNextToken merges.
            If InStr("+-*/^()=<>" & ParameterSeperator, Mid(S, 1, 1)) > 0 Then
                '' ok token "+-*/()" bis jetzt OK
                Dim R As String
                R = Mid(S, 1, 1)
                S = Mid(S, 2, S.Length)
                Return R

            ElseIf Mid(S, 1, 1) = "'" Then
                ' Scans from the second character; a doubled quote is an escaped quote and is
                ' stepped over, while a single quote ends the literal. "'it''s'+1" returns
                ' "'it's'" with its outer quotes and leaves "+1". With no closing quote the whole
                ' rest becomes the token.
                idx += 1
                While (Not MaxIndex < idx)
                    If Mid(S, idx, 1) = "'" Then
                        If Mid(S, idx + 1, 1) = "'" Then
                            idx += 1
                        Else
                            Exit While
                        End If
                    End If
                    idx += 1
                End While
                Dim R As String = Mid(S, 1, idx)
                S = Mid(S, idx + 1, S.Length)
                Return Replace(R, "''", "'")
            Else
                '' Token ist alles bis "+-*/()"
                While (Not MaxIndex < idx)
                    ' A name or number ends at a space, an operator, the separator or the start of
                    ' ":=", so "x:=5" yields "x" and leaves ":=5" for the assignment check in
                    ' EvalFormel.
                    If InStr(" +-*/^()=<>" & ParameterSeperator, Mid(S, idx, 1)) > 0 Then
                        Exit While
                    End If
                    If Mid(S, idx, 2) = ":=" Then
                        Exit While
                    End If
                    idx += 1
                End While
                ' idx points at the stop character, which stays in S for the next call.
                Dim R As String = Mid(S, 1, idx - 1)
                S = Mid(S, idx, S.Length)
                Return R
            End If
        End If
        ' Empty input also empties S and returns "", which every token loop treats as the end.
        S = ""
        Return ""

    End Function


    ''' <summary>
    ''' Reads one raw token and peeks at the next one on a copy of S, so S only moves past the
    ''' peeked token when "*" "*" is merged into "^".
    ''' </summary>
    Public Function GetNextToken(ByRef S As String) As String
        Dim res As String = sub_GetNextToken(S)
        Dim tempform As String = S
        Dim NextNextTOken As String = sub_GetNextToken(tempform)

        If IsStringValue(res) Then
            Return res
        Else


            If res = "*" AndAlso NextNextTOken = "*" Then
                sub_GetNextToken(S)
                Return "^"
            Else
                If InStr("-+", res) > 0 Then
                ElseIf IsFunction(res) OrElse IsVariable(res) Then
                End If

                ' wenn 0,2: besser auf den grad als als Sting belassen.
                If Left(res, 1) = "." AndAlso IsNumeric(Mid(res, 2, res.Length)) Then
                    Return "0" & res
                Else
                    Return res
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Rewrites formula text so that a + or - directly followed by another of + - * / gets an
    ''' opening parenthesis after that second operator, closed after the next token: "5--3" becomes
    ''' "5-(-3)". Tokens are joined without spaces.
    ''' </summary>
    Public Function NegativeZahlenPrüfen(S As String) As String
        Dim Ergebnis As String = ""

        Dim s1 As String = S
        Dim res As String
        Dim TokenStack = New Stack(Of String)
        Dim idx As Integer
        Dim inLeklammer As Boolean = False
        res = GetNextToken(s1)
        While res <> ""
            TokenStack.Push(res)
            res = GetNextToken(s1)
        End While

        ' Stack.ElementAt(0) is the most recently pushed token, so counting the index down from
        ' Count-1 visits tokens in written order.
        For idx = TokenStack.Count - 1 To 0 Step -1
            If idx >= 1 AndAlso IsVorzeichen(TokenStack.ElementAt(idx)) AndAlso IsLeft(TokenStack.ElementAt(idx - 1)) Then
                ' Emits the sign, "(" and the following operator together; idx skips that
                ' operator, and the flag closes the parenthesis after the next token.
                Ergebnis &= TokenStack.ElementAt(idx) & "(" & TokenStack.ElementAt(idx - 1)
                idx -= 1
                inLeklammer = True
            Else

                Ergebnis &= TokenStack.ElementAt(idx)
                If inLeklammer Then
                    Ergebnis &= ")"
                    inLeklammer = False
                End If
            End If
        Next
        Return Ergebnis
    End Function


    ''' <summary>
    ''' Evaluates each non-blank entry in order and returns the last result; variables assigned by
    ''' one entry stay in the table for the next.
    ''' </summary>
    Public Function EvalFormel(S() As String) As String

        Dim res As String = ""
        For Each subForm In S

            If Not subForm Is Nothing AndAlso subForm.Trim <> "" Then
                res = EvalFormel(subForm)
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Returns the result as text; any exception, from a malformed formula, an unknown token or an
    ''' empty stack, is caught and yields "".
    ''' </summary>
    Public Function EvalFormel(S As String) As String
        Try
            Dim OperandStack As New Stack(Of String)
            Dim OutputQueue As New Queue(Of clsAtom)


            Dim tempS As String = "" ' zu stand der vor dem parsen gespeichert wird um zu sehen ob immer noch was passiert.
            Dim fn As clsFunction
            Dim NextTokenWasFunktion As Boolean = False
            Dim TokenStack As New Stack(Of String)


            If Not S Is Nothing AndAlso S.Trim <> "" Then
                S = S.Trim
                ' Spaces are removed only when there is no quoted text, so spaces inside literals
                ' survive.
                If InStr(S, "'") = 0 Then
                    S = Replace(S, " ", "") ' Alle Leerzeichen entfernen
                End If
                ' Turns commas into dots so decimal commas parse with Val; this applies to the
                ' whole text, quoted parts included.
                S = Replace(S, ",", ".") ' alle kommas ersetzen

                ' replace immer solange ausführen bis text gleich bleibt.
                Do Until tempS = S
                    tempS = S
                    S = Replace(S, "--", "+")
                    S = Replace(S, "++", "+")
                    S = Replace(S, "+-", "-") ' Reihenfolge wichtig
                    S = Replace(S, "-+", "-")
                Loop
                Dim S1 As String
                Dim res As String
                Dim dstVariable As String

                S1 = S
                ' Assignment check on a copy: if the first token is followed by ":=", it names the
                ' target and only the text after ":=" is evaluated, so "x:=2*3" stores 6 in x;
                ' otherwise S stays untouched.
                dstVariable = GetNextToken(S1)
                If Left(S1.Trim(), 2) = ":=" Then
                    S = Mid(S1.Trim, 3, S1.Length)
                Else
                    dstVariable = ""
                End If
                res = GetNextToken(S)
                If res = "+" Then
                    res = GetNextToken(S)
                End If


                While res <> ""
                    ' TokenStack records every accepted token, newest at ElementAt(0); a "+" right
                    ' after another "+" is dropped.
                    If res = "+" AndAlso TokenStack.Count > 0 AndAlso TokenStack.ElementAt(0) = "+" Then
                        '' nichts tun wir haben --,++ und -+ schon ersetzt wir schmeissen alles raus was doppelt vergegeben wurde
                    Else
                        TokenStack.Push(res)

                        ' Moves the operators of the finished argument to the output, stopping at
                        ' the function's "(", which stays for the closing ")".
                        If res = ParameterSeperator Then
                            While OperandStack.Peek() <> "("
                                OutputQueue.Enqueue(New clsAtom(OperandStack.Pop))
                            End While
                        ElseIf Not IsFunction(res) AndAlso Not IsOperator(res) Then
                            ' Operands go straight to the output: a literal without its quotes as
                            ' a text atom, a variable as the atom held in the table, a number as a
                            ' numeric atom.
                            If IsStringValue(res) Then

                                OutputQueue.Enqueue(New clsAtom(Mid(res, 2, res.Length - 2), True))
                            ElseIf IsVariable(res) Then
                                OutputQueue.Enqueue(objVariablenCol.Item(res))
                            ElseIf IsNumeric(res) Then
                                ' ElementAt(1) is the token before the number and ElementAt(2) the
                                ' one before that. When "-" opens the formula or follows "(" or an
                                ' operator other than ")", the number is negated and the "-"
                                ' already on the operator stack is popped again. "(-3)*2" gives
                                ' -3,2,* = -6, while in "1-3" the "-" stays binary.
                                If TokenStack.Count > 1 AndAlso TokenStack.ElementAt(1) = "-" Then 'ohne vorzeichen
                                    If TokenStack.Count = 2 Then
                                        ' -3
                                        OutputQueue.Enqueue(New clsAtom(-Val(res.Replace(",", "."))))
                                        OperandStack.Pop()
                                    ElseIf TokenStack.ElementAt(2) = "(" OrElse (IsOperator(TokenStack.ElementAt(2)) AndAlso TokenStack.ElementAt(2) <> ")") Then
                                        OutputQueue.Enqueue(New clsAtom(-Val(res.Replace(",", "."))))
                                        OperandStack.Pop()
                                    Else
                                        ' 1-3
                                        OutputQueue.Enqueue(New clsAtom(Val(res.Replace(",", "."))))
                                    End If
                                Else
                                    OutputQueue.Enqueue(New clsAtom(Val(res.Replace(",", "."))))
                                End If
                            End If

                        ElseIf IsFunction(res) Then
                            ' A function waits on the operator stack until its closing ")" moves
                            ' it to the output.
                            OperandStack.Push(res)
                            fn = GetFunction(res)
                        Else
                            Dim o1 As String = Left(res, 1)
                            Dim p1 As Integer = GetPrec(o1)
                            Dim l1 As Boolean = IsLeft(o1)
                            If o1 <> "(" AndAlso o1 <> ")" Then 'wenn aktuelles token keine klammer ist!!!

                                ' Pops operators that bind at least as tightly (left-associative
                                ' o1) or strictly tighter (others). GetPrec gives -1 to "(" and
                                ' function names, so popping stops there. "8-3-2" pops the first
                                ' "-" and gives 3, while "2^3^2" keeps both "^" and gives 2^9 =
                                ' 512.
                                While OperandStack.Count > 0 AndAlso ((l1 AndAlso p1 <= GetPrec(OperandStack.Peek)) OrElse p1 < GetPrec(OperandStack.Peek))
                                    ' solange aktuelle "o1"
                                    ' linksassoziativ und Priorität kleiner oder gleich dem top elemente OR
                                    ' rechtsassoziativ und Priorität kleiner als das oberste element ist
                                    OutputQueue.Enqueue(New clsAtom(OperandStack.Pop))
                                End While
                                OperandStack.Push(o1)
                            End If
                            If o1 = "(" Then
                                OperandStack.Push(o1)
                            End If

                            ' Pops to the output up to "(", discards it, and emits a function now
                            ' on top after its arguments: "sin(30)" becomes 30, sin.
                            If o1 = ")" Then
                                While OperandStack.Peek <> "("
                                    OutputQueue.Enqueue(New clsAtom(OperandStack.Pop))
                                End While
                                'delete Last From Stack Function remove '('
                                OperandStack.Pop()
                                If OperandStack.Count > 0 Then
                                    If IsFunction(OperandStack.Peek()) Then
                                        OutputQueue.Enqueue(New clsAtom(OperandStack.Pop))
                                    End If
                                End If
                                ' Add Function to Queue 
                                ' if Function was before the  "(" on Stack
                            End If

                        End If
                    End If '+ im liste

                    res = GetNextToken(S)
                End While
                ' Remaining operators are emitted in pop order, last pushed first.
                Do Until OperandStack.Count = 0
                    'move all zother operators to queue
                    OutputQueue.Enqueue(New clsAtom(OperandStack.Pop()))
                Loop
                'kalkumations stack
                Dim kStak As New Stack(Of clsAtom)
                Dim tempZahl As clsAtom
                ' Values are pushed onto kStak; functions and operators pop their operands and
                ' push one result.
                While OutputQueue.Count > 0
                    Dim temp As clsAtom = OutputQueue.Dequeue
                    Dim tempFn As clsFunction
                    Dim tempAtom As clsAtom = Nothing
                    ' A trailing sign with exactly one value left is applied as unary: "-(2+3)"
                    ' gives the queue 2,3,+,- and turns 5 into -5; "+" leaves the value as it is.
                    If IsVorzeichen(temp.WertString) AndAlso OutputQueue.Count = 0 AndAlso kStak.Count = 1 Then

                        tempZahl = kStak.Pop()

                        If temp.WertString = "-" Then
                            tempZahl.Wert = -tempZahl.Wert
                        End If
                        kStak.Push(tempZahl)
                    ElseIf temp.IsNum OrElse temp.IsString Then
                        kStak.Push(temp)
                    ElseIf IsFunction(temp.Wert) Then
                        ' The registered instance is returned, so its Parameters collection is
                        ' refilled on each call.
                        tempFn = GetFunction(temp.Wert)
                        If Not tempFn Is Nothing Then
                            If tempFn.AnzahlParameter > 0 Then
                                If tempFn.Parameters Is Nothing Then
                                    tempFn.Parameters = New Collection
                                Else
                                    tempFn.Parameters.Clear()
                                End If
                                ' Arguments leave the stack last-first; each is inserted before
                                ' position 1, so the collection ends in written order, e.g. 'abc',
                                ' 2 for left('abc';2).
                                For x = 1 To tempFn.AnzahlParameter
                                    tempFn.Parameters.Add(kStak.Pop.Wert, , 1)
                                Next

                            End If

                            ' ResultType picks the executor; anything other than NUMERIC or DATUM
                            ' becomes a text atom.
                            If tempFn.ResultType = clsFunction.FuncResultType.NUMERIC Then
                                tempAtom = New clsAtom(tempFn.ExecNumeric())
                            ElseIf tempFn.ResultType = clsFunction.FuncResultType.DATUM Then
                                tempAtom = New clsAtom(tempFn.ExecDate())
                            Else
                                tempAtom = New clsAtom(tempFn.ExecString(), True)
                            End If

                            kStak.Push(tempAtom)
                        End If
                    Else
                        ' OP1 is the right operand (pushed last) and OP2 the left, so "8-3"
                        ' computes OP2 - OP1 = 5.
                        Dim OP1 As clsAtom = kStak.Pop
                        Dim OP2 As clsAtom = kStak.Pop
                        Select Case temp.Wert
                            ' Yields 1 or 0, as text "1"/"0" when either side is text, otherwise
                            ' as a number.
                            Case "="
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(IIf(OP2.WertString = OP1.WertString, "1", "0"), True)
                                Else
                                    tempAtom = New clsAtom(IIf(OP2.Wert = OP1.Wert, 1, 0))
                                End If
                            Case ">"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(IIf(OP2.WertString = OP1.WertString, "1", "0"), True)
                                Else
                                    tempAtom = New clsAtom(IIf(OP2.Wert = OP1.Wert, 1, 0))
                                End If
                            Case "<"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(IIf(OP2.WertString = OP1.WertString, "1", "0"), True)
                                Else
                                    tempAtom = New clsAtom(IIf(OP2.Wert = OP1.Wert, 1, 0))
                                End If

                            ' With text on either side, "+" concatenates: 'ab'+'cd' gives "abcd".
                            Case "+"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(OP2.WertString & OP1.WertString, True)
                                Else
                                    tempAtom = New clsAtom(OP2.Wert + OP1.Wert)
                                End If
                            ' With text, "-" removes every occurrence of the right text from the
                            ' left: 'abcb'-'b' gives "ac".
                            Case "-"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(Replace(OP2.WertString, OP1.WertString, ""), True)
                                Else
                                    tempAtom = New clsAtom(OP2.Wert - OP1.Wert)
                                End If

                            ' With text, both strings are converted to numbers by late-bound
                            ' division and the quotient is stored as text.
                            Case "/"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(OP2.WertString / OP1.WertString, True)
                                Else
                                    tempAtom = New clsAtom(OP2.Wert / OP1.Wert)
                                End If
                            Case "*"
                                If (OP2.IsString OrElse OP1.IsString) Then
                                    tempAtom = New clsAtom(OP2.Wert * OP1.Wert, True)
                                Else
                                    tempAtom = New clsAtom(OP2.Wert * OP1.Wert)

                                End If
                            Case "^", "**"
                                If OP2.IsString OrElse OP1.IsString Then
                                    tempAtom = New clsAtom(OP2.Wert ^ OP1.Wert, True)
                                Else
                                    tempAtom = New clsAtom(OP2.Wert ^ OP1.Wert)

                                End If
                        End Select
                        ' An operator not listed above leaves tempAtom as Nothing, and that is
                        ' what gets pushed.
                        kStak.Push(tempAtom)
                    End If
                End While


                ' The single remaining value is the result; with an assignment target it is stored
                ' through SetVariable before being returned.
                tempZahl = kStak.Pop

                If dstVariable <> "" Then
                    SetVariable(dstVariable, tempZahl.Wert)
                End If
                Return tempZahl.Wert
            End If

        Catch ex As Exception
        End Try
        Return ""
    End Function


    ''' <summary>
    ''' A key lookup that raises an error means the name is not defined; an empty table answers
    ''' False without a lookup.
    ''' </summary>
    Friend Overridable Function IsVariable(S As String) As Boolean
        Try
            If objVariablenCol.Count > 0 Then
                Dim R As clsAtom = objVariablenCol.Item(S) 'ignore
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' A literal is recognised by a quote at both ends; a lone "'" also passes.
    ''' </summary>
    Friend Overridable Function IsStringValue(S As String) As Boolean
        Return Mid(S, 1, 1) = "'" AndAlso Mid(S, S.Length, 1) = "'"
    End Function


    ''' <summary>
    ''' Linear scan comparing FuncName with the token.
    ''' </summary>
    Friend Overridable Function IsFunction(FuncName As String) As Boolean
        For Each fn As clsFunction In objFuncCol
            If fn.FuncName = FuncName Then
                Return True
            End If
        Next
        Return False
    End Function

    Friend Function GetFunction(FuncName As String) As clsFunction
        For Each fn As clsFunction In objFuncCol
            If fn.FuncName = FuncName Then
                Return fn ' eine referenz wird zurück gegeben (siehe class)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Only + and - can act as signs.
    ''' </summary>
    Friend Function IsVorzeichen(op As String) As Boolean
        Select Case op
            Case "+"
                Return True
            Case "-"
                Return True
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Tokens listed here, "(" and ")" included, take the operator branch of EvalFormel and are
    ''' never treated as operands.
    ''' </summary>
    Friend Function IsOperator(op As String) As Boolean
        Select Case op
            Case "/"
                Return True
            Case "*"
                Return True
            Case "+"
                Return True
            Case "-"
                Return True
            Case "("
                Return True
            Case ")"
                Return True
            Case "**", "^", "="
                Return True

        End Select
        Return False
    End Function
    ''' <summary>
    ''' Left-associative operators; every other operator, "^" and "=" included, is popped by
    ''' EvalFormel only by strictly higher precedence.
    ''' </summary>
    Friend Function IsLeft(op As String) As Boolean
        Select Case op
            Case "+"
                Return True
            Case "-"
                Return True
            Case "*"
                Return True
            Case "/"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Binding strength: ^ 3, * and / 2, + and - 1, = 0; anything else gets -1, which the popping
    ''' loop in EvalFormel never passes.
    ''' </summary>
    Friend Function GetPrec(OP As String) As Integer
        Select Case OP
            Case "**", "^"
                Return 3
            Case "*", "/"
                Return 2
            Case "+", "-"
                Return 1
            Case "="
                Return 0
        End Select
        Return -1
    End Function

    Public Sub RegisterStringFunktionen()
        RegisterFunction(New clsLeft)
        RegisterFunction(New clsRight)
        RegisterFunction(New clsMid)
        RegisterFunction(New clsInstr)
        RegisterFunction(New clsReplace)
        RegisterFunction(New clsTrim)
        RegisterFunction(New clsRTrim)
        RegisterFunction(New clsLTrim)
    End Sub
    ''' <summary>
    ''' The second DlookUp gets FuncName "AdoDlookUp" before registration, so both names exist as
    ''' separate instances.
    ''' </summary>
    Public Sub RegisterSonstige()
        RegisterFunction(New EvrovanInputBox)
        RegisterFunction(New clsIIF)
        Dim dlp As New DlookUp()
        RegisterFunction(dlp)
        dlp = New DlookUp
        dlp.FuncName = "AdoDlookUp"
        RegisterFunction(dlp)
        RegisterFunction(New clsDate)
        RegisterFunction(New clsDateAdd)
        RegisterFunction(New clsMsgBox)
    End Sub

    Public Sub RegisterWinkelfunktionenNeugrad()
        RegisterFunction(New SinusNeugrad)
        RegisterFunction(New CosinusNeugrad)
        RegisterFunction(New TangensNeugrad)
        RegisterFunction(New ASinusNeugrad)
        RegisterFunction(New ACosinusNeugrad)
        RegisterFunction(New ATangensNeugrad)
    End Sub

    ''' <summary>
    ''' Splits formula text into lines of at most MaxLen characters, breaking only between tokens,
    ''' and ends the last line with "="; text within MaxLen comes back as one entry.
    ''' </summary>
    Public Shared Function SplittFormel(evrovanFormel As String, Optional ByVal MaxLen As Integer = 38) As ObjectModel.Collection(Of String)
        SplittFormel = New ObjectModel.Collection(Of String) ' Rückgabe
        evrovanFormel = evrovanFormel.Trim()
        If Right(evrovanFormel, 1) <> "=" Then
            evrovanFormel &= "="
        End If
        If evrovanFormel.Length > MaxLen Then

            ' A separate parser supplies the tokenizer; spaces between tokens are lost, and "**"
            ' comes back as "^".
            Dim objParser As New clsFormelParser
            objParser.Formeltext = evrovanFormel
            Dim formelZeile As String = ""
            Dim tocken As String = ""
            While evrovanFormel <> ""
                tocken &= objParser.GetNextToken(evrovanFormel)
                evrovanFormel = evrovanFormel.TrimStart()
                ' Only the trailing "=" is left: the last token joins the current line if it and
                ' "=" fit, otherwise it forms its own line. MaxLen 10 with "1234+5678+9" gives
                ' "1234+5678+" and "9=".
                If evrovanFormel.Length = 1 Then
                    If formelZeile.Length + tocken.Length + 1 <= MaxLen Then
                        SplittFormel.Add(formelZeile & tocken & "=")
                        evrovanFormel = ""
                    Else
                        SplittFormel.Add(formelZeile)
                        SplittFormel.Add(tocken & "=")
                    End If

                    evrovanFormel = ""
                    formelZeile = ""
                    tocken = ""
                Else

                    ' "(" is held in tocken and joined to the next token, so a line never ends
                    ' with an opening parenthesis.
                    If tocken <> "(" Then
                        ' A token that fits is appended; otherwise the current line is closed and
                        ' the token starts the next one.
                        If formelZeile.Length + tocken.Length <= MaxLen Then
                            formelZeile &= tocken
                        Else
                            SplittFormel.Add(formelZeile)
                            formelZeile = tocken
                        End If
                        tocken = ""
                    End If
                End If
            End While
        Else
            SplittFormel.Add(evrovanFormel)
        End If
    End Function

End Class
