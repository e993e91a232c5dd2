' Evaluates text formulas made of numbers, quoted strings, named variables and registered
' functions, and returns the result as text. EvalFormel normalises the input and splits it with
' GetNextToken. It then converts the infix tokens into a postfix queue using an operator stack,
' and reduces that queue on a value stack, calling clsFunction objects whose arguments are popped
' from that stack. Variables and functions live in two keyed collections shared by every call on
' an instance, so SetVariable and RegisterFunction must run before the evaluations that use them.
' A formula of the form "name:=expr" writes its result back as a variable for later formulas, and
' SplittFormel reuses the tokenizer to wrap long formulas into lines.
Option Compare Text

Imports Quatero.Basis
Imports System.Collections.ObjectModel

Public Class clsFormelParser
    Public Property Formeltext As String
    ''' <summary>
    ''' Variable store keyed by name, holding clsAtom values; Collection keys match
    ''' case-insensitively, so "X" and "x" name the same variable.
    ''' </summary>
    Private objVariablenCol As New Collection
    ''' <summary>
    ''' Function registry keyed by FuncName; IsFunction and GetFunction scan it and compare names
    ''' case-insensitively under Option Compare Text.
    ''' </summary>
    Private objFuncCol As New Collection

    ''' <summary>
    ''' Collection.Add throws on a duplicate key, so any earlier value is removed first; errors from
    ''' that removal are swallowed so the Add still runs.
    ''' </summary>
    Public Sub SetVariable(VarName As String, Wert As Double)
        Try
            If objVariablenCol.Contains(VarName) Then objVariablenCol.Remove(VarName)
        Catch ex As Exception

        End Try

        objVariablenCol.Add(New clsAtom(Wert), VarName, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same replace-then-add rule, but the atom is built with the string flag, like quoted literals
    ''' in EvalFormel, so operators treat it as text.
    ''' </summary>
    Public Sub SetVariable(VarName As String, Wert As String)
        Try
            If objVariablenCol.Contains(VarName) Then objVariablenCol.Remove(VarName)
        Catch ex As Exception

        End Try

        objVariablenCol.Add(New clsAtom(Wert, True), VarName, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' A later registration under the same name replaces the earlier one, so a caller can override
    ''' a built-in after construction.
    ''' </summary>
    Public Sub RegisterFunction(FN As clsFunction)
        Try
            If objFuncCol.Contains(FN.FuncName) Then objFuncCol.Remove(FN.FuncName)
        Catch
        End Try
        objFuncCol.Add(FN, FN.FuncName)
    End Sub

    ''' <summary>
    ''' Argument separator: the tokenizer returns it as its own token, and EvalFormel uses it to
    ''' flush operators back to the enclosing "(".
    ''' </summary>
    Public Property ParameterSeperator As String = ";"

    Private Function LastElementWarOperator(TokenStack As Stack(Of String)) As Boolean
        Dim S As String = TokenStack.Peek
        Return InStr("+-*/(<>=", S, CompareMethod.Text) > 0
    End Function
    ' Gibt die nächste Kategorie zurück
    Private Function sub_GetNextToken(ByRef S As String) As String
        Dim anfang As Integer = 1
        S = S.Trim
        Dim l As Integer = S.Length
        If l > 0 Then
            ' Example: "ab+3" fails this test, so the third branch returns "ab" and leaves "+3".
            If InStr("+-*/^()=<>" & ParameterSeperator, Mid(S, 1, 1), CompareMethod.Text) > 0 Then
                sub_GetNextToken = Mid(S, 1, 1)
                S = Mid(S, 2, S.Length)
            ElseIf Mid(S, 1, 1) = "'" Then 'es handelt sich um einen String
                ' Example "'it''s'x": the pair at positions 4–5 is stepped over, the closing quote
                ' is found at 7, "'it's'" is returned and "x" remains. Without a closing quote the
                ' whole remainder becomes the token.
                anfang += 1
                While l >= anfang
                    If Mid(S, anfang, 1) = "'" Then
                        'jetzt schauen ob verdoppelt
                        If Mid(S, anfang + 1, 1) = "'" Then
                            anfang += 1
                            'wir lassen es gehen

                        Else
                            Exit While
                        End If
                    End If
                    anfang += 1
                End While
                Dim Str As String = Mid(S, 1, anfang)
                S = Mid(S, anfang + 1, S.Length)
                Return Replace(Str, "''", "'")
            Else
                ' Stopping at ":=" keeps a variable name apart from the assignment marker, so
                ' EvalFormel can detect it.
                While l >= anfang AndAlso _
                    InStr(" +-*/^()=<>" & ParameterSeperator, Mid(S, anfang, 1), CompareMethod.Text) = 0 AndAlso _
                    Mid(S, anfang, 2) <> ":="
                    anfang += 1
                End While
                sub_GetNextToken = Mid(S, 1, anfang - 1)
                S = Mid(S, anfang, S.Length)
            End If
        Else
            S = ""
            Return ("")
        End If
    End Function
    ' Gibt die nächste Kategorie Vorberechnet zurück
    Public Function GetNextToken(ByRef S As String) As String
        Dim ret As String = sub_GetNextToken(S)
        Dim rest As String = S
        Dim vorabTyp As String = sub_GetNextToken(rest)
        If IsStringValue(ret) Then Return (ret)
        If ret = "*" AndAlso vorabTyp = "*" Then
            sub_GetNextToken(S)
            Return ("^")
        End If
        If InStr("-+", ret, CompareMethod.Text) > 0 Then
        ElseIf IsFunction(ret) Then
        ElseIf IsVariable(ret) Then
        End If

        If Left(ret, 1) = "." AndAlso IsNumeric(Mid(ret, 2, ret.Length)) Then
            Return ("0" & ret)
        Else
            Return (ret)
        End If
    End Function

    ' behebt den Fehler 23 -3 = 20, richtig ist: 23+-3
    Public Function NegativeZahlenPrüfen(S As String) As String
        Dim ret As String = ""
        Dim Token As String
        Dim Stack As New Stack(Of String)
        Dim tmp As Integer
        Dim gefunden As Boolean = False

        Token = GetNextToken(S)
        While Token <> ""
            Stack.Push(Token)
            Token = GetNextToken(S)
        End While

        For tmp = Stack.Count - 1 To 0 Step -1
            If tmp >= 1 AndAlso IsVorzeichen(Stack.ElementAt(tmp)) AndAlso IsLeft(Stack.ElementAt(tmp - 1)) Then
                ret &= Stack.ElementAt(tmp) & "(" & Stack.ElementAt(tmp - 1)
                ' Changing tmp skips the token already written; the For step then moves past it.
                tmp -= 1
                gefunden = True
            Else
                ret &= Stack.ElementAt(tmp)
                If gefunden Then
                    ret &= ")"
                    gefunden = False
                End If
            End If
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Each non-blank formula is evaluated in order and only the last result is returned; earlier
    ''' ones matter through ":=" assignments stored as variables.
    ''' </summary>
    Public Function EvalFormel(ByVal S() As String) As String
        Dim ret As String = ""
        For Each frm As String In S
            If Not frm Is Nothing AndAlso frm.Trim <> "" Then ret = EvalFormel(frm)
        Next
        Return ret
    End Function

    ' Evl's formula
    Public Function EvalFormel(ByVal S As String) As String
        Try
            Dim Stack As New Stack(Of String)
            Dim queue As New Queue(Of clsAtom)
            Dim Token As String, Rest As String, StorPos As String
            Dim VorherString As String = ""
            Dim Func As clsFunction
            Dim gefunden As Boolean = False
            ' Keeps every accepted token with the newest at ElementAt(0), only to look back one or
            ' two tokens when deciding whether "-" is a sign.
            Dim StapleStack As New Stack(Of String)

            If Not S Is Nothing AndAlso S.Trim <> "" Then
                S = S.Trim
                ' Spaces are dropped only when there is no quote, so spaces inside string literals
                ' survive. Commas become dots everywhere, including inside quotes, which gives Val
                ' its decimal point.
                If InStr(S, "'", CompareMethod.Text) = 0 Then
                    S = Replace(S, " ", "", 1, -1, CompareMethod.Text)
                End If
                S = Replace(S, ",", ".", 1, -1, CompareMethod.Text)


                ' Repeats until nothing changes. Example "1---2": the first pass turns "--" into
                ' "+", giving "1+-2", then "+-" into "-", giving "1-2"; the second pass changes
                ' nothing.
                While VorherString <> S
                    VorherString = S
                    S = Replace(S, "--", "+", 1, -1, CompareMethod.Text)
                    S = Replace(S, "++", "+", 1, -1, CompareMethod.Text)
                    S = Replace(S, "+-", "-", 1, -1, CompareMethod.Text)
                    S = Replace(S, "-+", "-", 1, -1, CompareMethod.Text)
                End While

                ' Example "x:=2+3" gives StorPos "x" and the expression "2+3"; without ":="
                ' StorPos is cleared and the whole string is parsed.
                Rest = VorherString
                StorPos = GetNextToken(Rest)
                If Left(Rest.Trim, 2) = ":=" Then
                    VorherString = Mid(Rest.Trim, 3, Rest.Length)
                Else
                    StorPos = ""
                End If


                Token = GetNextToken(VorherString)
                If Token = "+" Then Token = GetNextToken(VorherString)
                While Token <> ""
                    ' ElementAt(0) is still the previous token here, so a "+" directly after
                    ' another "+" is ignored.
                    If Token = "+" AndAlso StapleStack.Count > 0 AndAlso StapleStack.ElementAt(0) = "+" Then

                    Else
                        StapleStack.Push(Token)
                        ' Pending operators of the current argument move to the output up to the
                        ' function's "(", which stays on the stack for the closing ")".
                        If Token = ParameterSeperator Then
                            While Stack.Peek <> "("
                                queue.Enqueue(New clsAtom(Stack.Pop))
                            End While
                        ElseIf Not IsFunction(Token) AndAlso Not IsOperator(Token) Then
                            If IsStringValue(Token) Then
                                queue.Enqueue(New clsAtom(Mid(Token, 2, Token.Length - 2), True))
                            ElseIf IsVariable(Token) Then
                                queue.Enqueue(objVariablenCol(Token))
                            Else
                                'Vorzeichen abfragen da ein Minus vor einer Zahl als negativ gewertet wird
                                If IsNumeric(Token) Then
                                    ' After the push, ElementAt(1) is the previous token and
                                    ' ElementAt(2) the one before it. For "-3+5", Count is 2, so
                                    ' -3 is queued, the "-" is removed from the operator stack,
                                    ' and the result is 2. For "2*(-3)" the token before "-" is
                                    ' "(", which gives -6. For "5-3" it is "5", so the minus stays
                                    ' binary.
                                    If StapleStack.Count > 1 AndAlso StapleStack.ElementAt(1) = "-" Then
                                        If StapleStack.Count = 2 Then 'Ist am Anfang vom Term kein weiteres Zeichen
                                            'das minus bleibt negativ
                                            queue.Enqueue(New clsAtom(-Val(Token.Replace(",", "."))))
                                            Stack.Pop() 'löschen vom minus auf dem Stack
                                        ElseIf StapleStack.ElementAt(2) = "(" _
                                               OrElse (IsOperator(StapleStack.ElementAt(2)) AndAlso StapleStack.ElementAt(2) <> ")") Then
                                            'Ist ein Operator oder eine Klammer an dieser stelle vorher dann ist das minus negativ
                                            queue.Enqueue(New clsAtom(-Val(Token.Replace(",", "."))))
                                            Stack.Pop() 'löschen vom minus auf dem Stack
                                        Else
                                            queue.Enqueue(New clsAtom(Val(Token.Replace(",", "."))))
                                        End If
                                    Else
                                        queue.Enqueue(New clsAtom(Val(Token.Replace(",", "."))))
                                    End If
                                Else
                                    ' Val yields 0 for text that does not start with a number, so
                                    ' unknown names count as 0.
                                    queue.Enqueue(New clsAtom(Val(Token.Replace(",", "."))))
                                End If
                            End If
                        ElseIf IsFunction(Token) Then
                            ' The function name waits on the operator stack; GetPrec gives it -1,
                            ' so operators never pop it, and it is emitted when its ")" closes.
                            Stack.Push(Token)
                            Func = GetFunction(Token)
                        Else
                            Dim OpZeichen As String = Left(Token, 1)
                            Dim Prec1 As Integer = GetPrec(OpZeichen)
                            Dim B_Left As Boolean = IsLeft(OpZeichen)

                            If OpZeichen <> "(" AndAlso OpZeichen <> ")" Then
                                ' Left-associative operators pop equal or higher precedence, but
                                ' "^" pops only strictly higher, so it groups right. Example:
                                ' "2^3^2" queues 2 3 2 ^ ^, which gives 3^2=9 and then 2^9=512.
                                While Stack.Count > 0 AndAlso ((B_Left AndAlso Prec1 <= GetPrec(Stack.Peek)) OrElse Prec1 < GetPrec(Stack.Peek))
                                    queue.Enqueue(New clsAtom(Stack.Pop))
                                End While
                                Stack.Push(OpZeichen)
                            End If
                            If OpZeichen = "(" Then
                                Stack.Push(OpZeichen)
                            End If
                            ' Moves operators to the output until the matching "(", discards it,
                            ' then emits a function name found below so that it follows its
                            ' arguments.
                            If OpZeichen = ")" Then
                                While Stack.Peek <> "("
                                    queue.Enqueue(New clsAtom(Stack.Pop))
                                End While
                                Stack.Pop()
                                If Stack.Count > 0 AndAlso IsFunction(Stack.Peek) Then
                                    queue.Enqueue(New clsAtom(Stack.Pop))
                                End If
                            End If
                        End If
                    End If
                    Token = GetNextToken(VorherString)
                End While

                While Stack.Count > 0
                    queue.Enqueue(New clsAtom(Stack.Pop))
                End While

                Dim eStack As New Stack(Of clsAtom)
                Dim atom As clsAtom
                Dim neuerAtom As clsAtom
                While queue.Count > 0
                    atom = queue.Dequeue
                    neuerAtom = Nothing
                    ' A sign left as the last queue item with one value on the stack negates that
                    ' value instead of acting as a binary operator. Example: "-(2+3)" queues 2 3 +
                    ' -, giving 5 and then -5.
                    If IsVorzeichen(atom.WertString) AndAlso queue.Count = 0 AndAlso eStack.Count = 1 Then
                        'prüfen auf vorzeichen und löschen des vorzeichens bei Math-Funktionen
                        Dim atomTMP As clsAtom = eStack.Pop
                        If atom.WertString = "-" Then
                            atomTMP.Wert = -atomTMP.Wert
                        End If
                        eStack.Push(atomTMP)
                    ElseIf atom.IsNum OrElse atom.IsString Then
                        eStack.Push(atom)
                    ElseIf IsFunction(atom.Wert) Then
                        Dim atom2 As clsFunction = GetFunction(atom.Wert)
                        If Not atom2 Is Nothing Then
                            If atom2.AnzahlParameter > 0 Then
                                If atom2.Parameters Is Nothing Then
                                    atom2.Parameters = New Collection
                                Else
                                    atom2.Parameters.Clear()
                                End If
                                For i As Byte = 1 To atom2.AnzahlParameter
                                    ' Arguments are popped last-first and each is inserted at
                                    ' position 1, so Parameters ends in call order. For F(a;b), b
                                    ' is popped first, then a is placed before it, giving [a,b].
                                    atom2.Parameters.Add(eStack.Pop.Wert, , 1)
                                Next
                            End If

                            ' ResultType decides which Exec method runs and whether the result
                            ' atom is numeric, a date or a string.
                            If atom2.ResultType = clsFunction.FuncResultType.NUMERIC Then
                                neuerAtom = New clsAtom(atom2.ExecNumeric)
                            ElseIf atom2.ResultType = clsFunction.FuncResultType.DATUM Then
                                neuerAtom = New clsAtom(atom2.ExecDate)
                            Else
                                neuerAtom = New clsAtom(atom2.ExecString, True)
                            End If
                            eStack.Push(neuerAtom)
                        End If
                    Else
                        ' A1 is the right operand because it was pushed last; A2 is the left.
                        Dim A1 As clsAtom = eStack.Pop
                        Dim A2 As clsAtom = eStack.Pop

                        Select Case atom.Wert
                            Case "="
                                ' If either side is text, the text values are compared and the
                                ' result is the string "1" or "0"; otherwise it is numeric 1 or 0.
                                ' Option Compare Text makes the string comparison
                                ' case-insensitive.
                                If A2.IsString OrElse A1.IsString Then
                                    neuerAtom = New clsAtom(CStr(IIf(A2.WertString = A1.WertString, "1", "0")), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(IIf(A2.Wert = A1.Wert, 1, 0)))
                                End If
                            Case ">"
                                If A2.IsString OrElse A1.IsString Then
                                    neuerAtom = New clsAtom(CStr(IIf(A2.WertString = A1.WertString, "1", "0")), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(IIf(A2.Wert = A1.Wert, 1, 0)))
                                End If
                            Case "<"
                                If A2.IsString OrElse A1.IsString Then
                                    neuerAtom = New clsAtom(CStr(IIf(A2.WertString = A1.WertString, "1", "0")), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(IIf(A2.Wert = A1.Wert, 1, 0)))
                                End If
                            Case "+"
                                If A2.IsString OrElse A1.IsString Then
                                    ' If either side is text, "+" concatenates.
                                    neuerAtom = New clsAtom(A2.WertString & A1.WertString, True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(A2.Wert + A1.Wert))
                                End If
                            Case "-"
                                If A2.IsString OrElse A1.IsString Then
                                    ' Text minus removes every occurrence of the right text from
                                    ' the left, ignoring case: 'Haus'-'a' gives "Hus".
                                    neuerAtom = New clsAtom(Replace(A2.WertString, A1.WertString, "", 1, -1, CompareMethod.Text), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(A2.Wert - A1.Wert))
                                End If
                            Case "/"
                                If A2.IsString OrElse A1.IsString Then
                                    ' With text, both values are converted by CDbl and the
                                    ' quotient is returned as text.
                                    neuerAtom = New clsAtom(CStr(CDbl(A2.WertString) / CDbl(A1.WertString)), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(A2.Wert / A1.Wert))
                                End If
                            Case "*"
                                If A2.IsString OrElse A1.IsString Then
                                    neuerAtom = New clsAtom(CStr(A2.Wert * A1.Wert), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(A2.Wert * A1.Wert))
                                End If
                            Case "^", "**"
                                If A2.IsString OrElse A1.IsString Then
                                    neuerAtom = New clsAtom(CStr(A2.Wert ^ A1.Wert), True)
                                Else
                                    neuerAtom = New clsAtom(CDbl(A2.Wert ^ A1.Wert))
                                End If
                        End Select
                        eStack.Push(neuerAtom)
                    End If

                End While
                ' The final value is the top of the value stack; with ":=" it is stored under the
                ' name first, and the String return type converts it.
                atom = eStack.Pop
                If StorPos <> "" Then
                    SetVariable(StorPos, atom.Wert)
                End If
                Return atom.Wert
            End If
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ' Prüfen ob eine Variable definiert ist
    Friend Overridable Function IsVariable(ByVal S As String) As Boolean
        Try
            If objVariablenCol.Count > 0 Then
                Dim v As clsAtom = objVariablenCol(S)
            Else
                Return False
            End If
            Return True
        Catch
            Return False
        End Try
    End Function
    ' Prüfen ob Stringausdruck
    Friend Overridable Function IsStringValue(ByVal S As String) As Boolean
        ' AndAlso keeps an empty string from reaching Mid with start 0, which would throw.
        Return Mid(S, 1, 1) = "'" AndAlso Mid(S, S.Length, 1) = "'"
    End Function
    'Prüfen ob Funktion
    Friend Overridable Function IsFunction(ByVal FuncName As String) As Boolean
        ' Linear scan; under Option Compare Text the name match ignores case.
        For Each fn As clsFunction In objFuncCol
            If fn.FuncName = FuncName Then
                Return True
            End If
        Next
        Return False
    End Function

    Friend Function GetFunction(ByVal FuncName As String) As clsFunction
        For Each fn As clsFunction In objFuncCol
            If fn.FuncName = FuncName Then
                Return fn
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Used for sign detection in NegativeZahlenPrüfen and in the final reduction of EvalFormel.
    ''' </summary>
    Friend Function IsVorzeichen(ByVal op As String) As Boolean
        Select Case op
            Case "+", "-"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ' Prüfen ob Operator
    Friend Function IsOperator(ByVal op As String) As Boolean
        ' EvalFormel handles these tokens, and function names, as operators; every other token
        ' becomes an operand.
        Select Case op
            Case "+", "-", "*", "/", "^", "**", "(", ")"
                Return True
            Case "="
                Return True
            Case Else
                Return False
        End Select
    End Function

    ' Prüft ob Links-Operator
    Friend Function IsLeft(ByVal op As String) As Boolean
        ' Operators listed here pop equal precedence in EvalFormel; "^" is absent, so it groups
        ' right.
        Select Case op
            Case "+", "-", "*"
                Return True
            Case "/"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ' Zuweisung Punktrechnung - Strichrechnung
    Friend Function GetPrec(ByVal OP As String) As Integer

        ' A higher number binds tighter; -1 for "(" and function names keeps them on the stack
        ' while operators are popped.
        Select Case OP
            Case "^", "**"
                Return 3
            Case "*", "/"
                Return 2
            Case "+", "-"
                Return 1
            Case "="
                Return 0
            Case Else
                Return -1
        End Select
    End Function


    ''' <summary>
    ''' Each registration replaces any function of the same name, so calling this again only swaps
    ''' instances.
    ''' </summary>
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

    Public Sub RegisterSonstige()
        RegisterFunction(New EvrovanInputBox)
        RegisterFunction(New clsIIF)

        ' Two separate DlookUp instances: the first keeps its default name, and the second is
        ' renamed "AdoDlookUp" before registering, so both names resolve.
        Dim LK As New DlookUp
        RegisterFunction(LK)
        LK = New DlookUp
        LK.FuncName = "AdoDlookUp"
        RegisterFunction(LK)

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
    ''' Wraps a formula into lines of at most MaxLen characters, token by token, after making it end
    ''' in "=". Example with MaxLen 5: "12+345+6" becomes "12+345+6=". "12" and "+" fill "12+".
    ''' "345" would reach 6, so "12+" is emitted and a new line begins. Finally "345+" plus "6=" is
    ''' too long, giving "12+", "345+", "6=".
    ''' </summary>
    Public Shared Function SplittFormel(evrovanFormel As String, Optional MaxLen As Integer = 38) As Collection(Of String)
        SplittFormel = New Collection(Of String)
        'richtig formatieren
        evrovanFormel = evrovanFormel.Trim

        ' The trailing "=" marks the end: the loop knows it has the last token when only this one
        ' character remains.
        If Right(evrovanFormel, 1) <> "=" Then
            evrovanFormel = evrovanFormel & "="
        End If


        If evrovanFormel.Length > MaxLen Then
            ' An instance is needed because GetNextToken is not shared; its registered functions
            ' play no part here.
            Dim Formel As clsFormelParser = New clsFormelParser
            Formel.Formeltext = evrovanFormel

            Dim sumLen As String = ""
            Dim s As String = ""

            While evrovanFormel <> ""
                s &= Formel.GetNextToken(evrovanFormel)
                evrovanFormel = evrovanFormel.TrimStart()
                If evrovanFormel.Length = 1 Then
                    ' Adds 1 for the "=" that closes the last line.
                    If (sumLen.Length + s.Length + 1) <= MaxLen Then
                        SplittFormel.Add(sumLen & s & "=")
                        evrovanFormel = ""
                    Else
                        SplittFormel.Add(sumLen)
                        SplittFormel.Add(s & "=")
                    End If
                    evrovanFormel = ""
                    sumLen = ""
                    s = ""
                Else

                    ' A "(" stays in s and is joined to the following token, so a line never ends
                    ' with an opening parenthesis.
                    If s <> "(" Then
                        If (sumLen.Length + s.Length) <= MaxLen Then
                            sumLen &= s
                        Else
                            SplittFormel.Add(sumLen)
                            sumLen = s
                        End If
                        s = ""
                    End If
                End If
            End While
        Else
            SplittFormel.Add(evrovanFormel)
        End If

    End Function


    ''' <summary>
    ''' Registers the built-ins in this order; because registration replaces by name, later groups
    ''' win on clashes.
    ''' </summary>
    Public Sub New()
        RegisterWinkelfunktionenNeugrad()
        RegisterStringFunktionen()
        RegisterSonstige()
    End Sub
End Class
