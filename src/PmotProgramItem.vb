''' <summary>
''' Holds one line of a small command program and turns it into three strings. The first is a hex
''' command code for sending. The second is a source-text line. The third is a description in
''' English or Japanese, chosen by My.Settings.MV_LanguageType. A line arrives either as a token
''' array through Data or as source text through SetFileData, which splits it into the same token
''' form; both paths end in setData. setData finds the last filled token, clears the three strings
''' and passes the tokens to SetLow, SetHi, SetBuzz, SetIf or SetBasic according to the first token,
''' and each of these reads its numbers through GetNumInputData. getProgramStr works the other way,
''' decoding the hex code back into source text, while ToString puts the two-digit ID in front of
''' the source text in the layout SetFileData parses.
''' </summary>
Public Class PmotProgramItem
    ''' <summary>
    ''' Chooses what GetNumInputData returns: HEX gives the number as two hex characters for the
    ''' send code, DEC gives the raw digits for the source text, and STR gives the digits in
    ''' parentheses for the description.
    ''' </summary>
    Private Enum _ViewType
        HEX = 0
        DEC = 1
        [STR] = 2
    End Enum

    ''' <summary>
    ''' Only ToString reads this, printing it as two digits in front of the source text.
    ''' </summary>
    Private _id As Integer
    Public Property ID() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    ''' <summary>
    ''' Hex command code exposed as SendData and decoded by getProgramStr, for example "F40C"; it is
    ''' left empty when the tokens are blank or the first keyword is not recognised.
    ''' </summary>
    Private _data As String
    ''' <summary>
    ''' Source-text form exposed as ProgramData, for example "FD M 12"; ToString prints it after the
    ''' ID.
    ''' </summary>
    Private _progStr As String
    ''' <summary>
    ''' Description text exposed as ViewInfoData; each builder picks English when MV_LanguageType is
    ''' True and Japanese otherwise.
    ''' </summary>
    Private _viewStr As String
    ''' <summary>
    ''' One token per slot: a keyword, a speed word, a sensor name, ON or OFF, or a single digit.
    ''' The first blank slot marks the end of the tokens.
    ''' </summary>
    Private _dataArray As String()
    ''' <summary>
    ''' Index of the last token before the first blank slot, or -1 when slot 0 is blank; every
    ''' builder checks indexes against this before reading digits.
    ''' </summary>
    Private _inputDataPoint As Integer
    ''' <summary>
    ''' The getter hands out the array itself, so editing its elements does not refresh the three
    ''' strings until an array is assigned again. The setter rebuilds everything through setData,
    ''' which reads Length, so the value must be an array.
    ''' </summary>
    Public Property Data() As String()
        Get
            Return _dataArray
        End Get
        Set(ByVal value As String())
            _dataArray = value
            setData()
        End Set
    End Property

    Public ReadOnly Property ViewInfoData() As String
        Get
            Return _viewStr
        End Get
    End Property

    Public ReadOnly Property ProgramData() As String
        Get
            Return _progStr
        End Get
    End Property

    Public ReadOnly Property SendData() As String
        Get
            Return _data
        End Get
    End Property

    ''' <summary>
    ''' ID 5 with source "FD M 12" gives "05 FD M 12". The leading field is the one SetFileData
    ''' skips, so this text can be read back in.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Format(_id, "00") + " " + _progStr
    End Function

    ''' <summary>A copy of the line, so that a pasted line is an item of its own.</summary>
    Public Function Clone() As PmotProgramItem
        ' MemberwiseClone copies fields shallowly, so the clone and the original share one
        ' _dataArray until either gets a new array through Data or SetFileData.
        Return CType(MemberwiseClone(), PmotProgramItem)
    End Function

    'ソースフォーマットに対応
    Public Sub SetFileData(ByVal value As String)
        ' Blank input returns at once and keeps the previous tokens and strings.
        If value = "" Then
            Exit Sub
        End If

        Dim cnt As Integer
        Dim i As Integer
        Dim sa() As String
        Dim strArray() As String
        Dim strdata1 As String
        Dim strdata2 As String
        ' Splits on single spaces. sa(0), the ID field in ToString's layout, is never read.
        sa = Split(value, " ")

        cnt = sa.Length
        ' ReDim Preserve to cnt + 10 adds eleven slots, and the loop blanks them. Short lines then
        ' read "" for sa(1) to sa(7) instead of running off the end.
        ReDim Preserve sa(cnt + 10)

        For i = cnt To sa.Length - 1
            sa(i) = ""
        Next

        ' Eleven slots, all blank, so the unused tail reads as the end of the tokens in setData;
        ' an IF line with two labels uses at most nine.
        ReDim strArray(10)
        For i = 0 To strArray.Length - 1
            strArray(i) = ""
        Next

        cnt = 0
        ' For movement keywords, L becomes a LOW token and H becomes a HI token, placed before the
        ' direction. Any other letter, such as M, stores no speed token, so the direction lands
        ' first and SetBasic builds the middle-speed code. For example, "05 FD L 12" gives LOW,
        ' FD, 1, 2, and "05 FD M 7" gives FD, 7.
        If sa(1) = "FD" Or sa(1) = "BK" Or sa(1) = "LT" Or sa(1) = "RT" Then
            ' The number is always read from sa(3). With no speed field nothing is stored, and
            ' with a number in the speed position, as in "05 FD 12", only FD is kept.
            If sa(2) <> "" Then
                If sa(2) = "L" Then
                    strArray(cnt) = "LOW"
                    cnt += 1
                ElseIf sa(2) = "H" Then
                    strArray(cnt) = "HI"
                    cnt += 1
                End If
                strArray(cnt) = sa(1)
                cnt += 1

                ' The number field becomes single-digit tokens. Only its first two characters are
                ' examined, and characters outside ASCII 48 to 57 ('0' to '9') are dropped, so
                ' "12" gives "1","2", "5" gives "5" and "123" gives "1","2".
                strdata1 = sa(3)
                If strdata1 <> "" Then
                    If strdata1.Length >= 2 Then
                        strdata2 = strdata1.Substring(0, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If

                        strdata2 = strdata1.Substring(1, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If
                    Else
                        strdata2 = strdata1.Substring(0, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If
                    End If
                End If
            End If
        ElseIf sa(1) = "IF" Then
            strArray(cnt) = sa(1)
            cnt += 1
            strArray(cnt) = sa(2)
            cnt += 1
            strArray(cnt) = sa(3)
            cnt += 1
            strArray(cnt) = sa(4)
            cnt += 1

            ' The THEN label's digits go to index 4, and also index 5 when there are two digits.
            ' The ELSE token that follows therefore lands at index 5 or 6, and SetIf handles both.
            strdata1 = sa(5)
            If strdata1 <> "" Then
                If strdata1.Length >= 2 Then
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then
                        strArray(cnt) = strdata2
                        cnt += 1
                    End If

                    strdata2 = strdata1.Substring(1, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then
                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                Else
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then
                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                End If
            End If

            ' ELSE is recognised only as the seventh field, sa(6).
            If sa(6) = "ELSE" Then
                strArray(cnt) = sa(6)
                cnt += 1

                strdata1 = sa(7)
                If strdata1 <> "" Then
                    If strdata1.Length >= 2 Then
                        strdata2 = strdata1.Substring(0, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If

                        strdata2 = strdata1.Substring(1, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If
                    Else
                        strdata2 = strdata1.Substring(0, 1)
                        If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                            strArray(cnt) = strdata2
                            cnt += 1
                        End If
                    End If
                End If
            End If
        ElseIf sa(1) = "BUZZ1" Or sa(1) = "BUZZ2" Or sa(1) = "BUZZ3" Or sa(1) = "BUZZ4" Then
            ' BUZZ1 to BUZZ4 become BUZZ plus the digit, so "05 BUZZ2 3" gives BUZZ, 2, 3, and
            ' SetBuzz reads the count from index 2.
            strArray(cnt) = "BUZZ"
            cnt += 1
            If sa(1) = "BUZZ1" Then
                strArray(cnt) = "1"
                cnt += 1
            ElseIf sa(1) = "BUZZ2" Then
                strArray(cnt) = "2"
                cnt += 1
            ElseIf sa(1) = "BUZZ3" Then
                strArray(cnt) = "3"
                cnt += 1
            ElseIf sa(1) = "BUZZ4" Then
                strArray(cnt) = "4"
                cnt += 1
            End If

            strdata1 = sa(2)
            If strdata1 <> "" Then
                If strdata1.Length >= 2 Then
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If

                    strdata2 = strdata1.Substring(1, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                Else
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                End If
            End If
        Else
            ' Every other keyword (LR, RR, LABEL, STOP, FOR, NEXT, END) is stored as it stands,
            ' with its number taken from sa(2). An unknown keyword is stored too, and SetBasic
            ' then leaves the strings empty; a blank sa(1) leaves the array blank.
            strArray(cnt) = sa(1)
            cnt += 1

            strdata1 = sa(2)
            If strdata1 <> "" Then
                If strdata1.Length >= 2 Then
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If

                    strdata2 = strdata1.Substring(1, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                Else
                    strdata2 = strdata1.Substring(0, 1)
                    If Asc(strdata2) >= 48 And Asc(strdata2) <= 57 Then

                        strArray(cnt) = strdata2
                        cnt += 1
                    End If
                End If
            End If
        End If

        ' Replaces the array reference; an array handed out earlier by Data, or shared with a
        ' clone, is not changed.
        _dataArray = strArray
        setData()
    End Sub

    ''' <summary>
    ''' Clears the three strings before dispatching, so values from an earlier array never survive a
    ''' change of keyword.
    ''' </summary>
    Private Sub setData()
        ' Examples: FD, 1, 2 followed by blanks gives 2; an array with no blank slot gives Length
        ' - 1; a blank slot 0 or an empty array gives -1.
        _inputDataPoint = -1
        For i As Integer = 0 To _dataArray.Length - 1
            If _dataArray(i) = "" Then
                _inputDataPoint = i - 1
                Exit For
            Else
                _inputDataPoint = _dataArray.Length - 1
            End If
        Next

        _data = ""
        _progStr = ""
        _viewStr = ""
        ' With no tokens there is nothing to encode, so the strings stay empty.
        If _inputDataPoint < 0 Then
            Exit Sub
        End If

        ' The first token picks the builder. Anything other than LOW, HI, BUZZ or IF goes to
        ' SetBasic, which ignores keywords it does not know.
        Dim modTyp As String = _dataArray(0)
        If modTyp = "LOW" Then
            SetLow()
        ElseIf modTyp = "HI" Then
            SetHi()
        ElseIf modTyp = "BUZZ" Then
            SetBuzz()
        ElseIf modTyp = "IF" Then
            SetIf()
        Else
            SetBasic()
        End If
    End Sub

    ''' <summary>
    ''' The keyword is at index 0 and its number starts at index 1. For example, FD, 1, 2 gives
    ''' "F40C", "FD M 12" and "Forward middle speed (12)". With no number the result is "F4", "FD M
    ''' " and "(  )", and getProgramStr reads the two-character code as having no number.
    ''' </summary>
    Private Sub SetBasic()
        Dim modTyp As String = _dataArray(0)

        If modTyp = "FD" Then
            _data = "F4" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "FD M " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Forward middle speed " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "前進 中速 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "BK" Then
            _data = "F5" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "BK M " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Back middle speed " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "後退 中速 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "LT" Then
            _data = "F6" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "LT M " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Left turn middle speed " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "左折 中速 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "RT" Then
            _data = "F7" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "RT M " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Right turn middle speed " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "右折 中速 " + GetNumInputData(1, _ViewType.STR)
            End If

            'fc 00 00 00 ～fc 00 3c 02 左旋回
            'fd 00 00 00 ～fd 00 3c 02 右旋回
        ElseIf modTyp = "LR" Then
            ' Rotation codes FC and FD take the same number slot as movement, but the source text
            ' has no speed letter.
            _data = "FC" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "LR " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Left rotation " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "左旋回 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "RR" Then
            _data = "FD" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "RR " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Right rotation " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "右旋回 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "LABEL" Then
            ' The description uses DEC rather than STR, giving "LABEL12:" with no parentheses, and
            ' the colon appears only when a number exists.
            _data = "10" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "LABEL " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "LABEL" + GetNumInputData(1, _ViewType.DEC)
            Else
                _viewStr = "ラベル" + GetNumInputData(1, _ViewType.DEC)
            End If
            If GetNumInputData(1, _ViewType.DEC) <> "" Then
                _viewStr += ":"
            End If
        ElseIf modTyp = "NEXT" Then
            ' NEXT and END take no number; FF fills the number position, keeping the code four
            ' characters long.
            _data = "71FF"
            _progStr = "NEXT"
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Repeat the commands from FOR to NEXT"
            Else
                _viewStr = "NEXT(FORから前の行までを繰返し)"
            End If
        ElseIf modTyp = "END" Then
            _data = "AAFF"
            _progStr = "END"
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "END"
            Else
                _viewStr = "終了"
            End If
        ElseIf modTyp = "STOP" Then
            _data = "00" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "STOP " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "STOP " + GetNumInputData(1, _ViewType.STR)
            Else
                _viewStr = "停止 " + GetNumInputData(1, _ViewType.STR)
            End If
        ElseIf modTyp = "FOR" Then
            ' In the count text, a single "0" shows as endless and "1" uses the singular "Time".
            ' Other numbers show as, for example, "(3 Times)", and a missing number leaves a blank
            ' "(  Time)".
            _data = "70" + GetNumInputData(1, _ViewType.HEX)
            _progStr = "FOR " + GetNumInputData(1, _ViewType.DEC)
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Repeat the commands from FOR to NEXT "
            Else
                _viewStr = "FOR(次の行からNEXTまでを繰返し) "
            End If
            If GetNumInputData(1, _ViewType.DEC) = "0" Then
                If My.Settings.MV_LanguageType = True Then
                    _viewStr += "( Endlessly )"
                Else
                    _viewStr += "(無限大)"
                End If
            ElseIf GetNumInputData(1, _ViewType.DEC) <> "" Then
                If My.Settings.MV_LanguageType = True Then
                    _viewStr += "(" + GetNumInputData(1, _ViewType.DEC) + CStr(IIf(GetNumInputData(1, _ViewType.DEC) = "1", " Time)", " Times)"))
                Else
                    _viewStr += "(" + GetNumInputData(1, _ViewType.DEC) + "回)"
                End If
            Else
                If My.Settings.MV_LanguageType = True Then
                    _viewStr += "(  Time)"
                Else
                    _viewStr += "(  回)"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins the digit token at index value and, if it is still within _inputDataPoint, the next
    ''' one into a decimal string, then formats it. Digits 1 and 2 give DEC "12", HEX "0C" (12 is
    ''' hex C, padded) and STR "(12)". A lone 5 gives HEX "05". Two digits cap the value at 99 (hex
    ''' 63), so HEX is always two characters.
    ''' </summary>
    Private Function GetNumInputData(ByVal value As Integer, ByVal viewType As _ViewType) As String
        My.Application.Log.WriteEntry("GetNumInputData", TraceEventType.Start)
        Try
            GetNumInputData = ""
            ' Past the last token there is no number: STR shows blank parentheses, and HEX and DEC
            ' return "" so the caller's prefix stands alone.
            If value > _inputDataPoint Then
                If viewType = _ViewType.STR Then
                    Return "(  )"
                Else
                    Return GetNumInputData
                End If
            End If

            ' Asc looks at the first character. A token that is not an ASCII digit, such as ELSE,
            ' adds nothing, and STR then gives "()".
            If Asc(_dataArray(value)) >= 48 And Asc(_dataArray(value)) <= 57 Then
                GetNumInputData = _dataArray(value)
            End If
            value += 1

            If value <= _inputDataPoint Then
                If Asc(_dataArray(value)) >= 48 And Asc(_dataArray(value)) <= 57 Then
                    GetNumInputData &= _dataArray(value)
                End If
            End If

            If viewType = _ViewType.HEX Then
                If GetNumInputData <> "" Then
                    ' Hex drops leading zeros, so values 0 to 15 come back as one character and
                    ' are padded to two.
                    GetNumInputData = Hex(CInt(GetNumInputData))
                    If GetNumInputData.Length = 1 Then
                        GetNumInputData = "0" & GetNumInputData
                    End If
                End If
            End If

            If viewType = _ViewType.STR Then
                GetNumInputData = "(" & GetNumInputData & ")"
            End If
        Catch ex As Exception
            ' Logs and rethrows, so the failure still reaches the caller of setData.
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetNumInputData")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The direction is at index 1 and the number at index 2, and low speed uses codes F0 to F3.
    ''' With only the LOW token, or an unknown direction, _data stays empty while the source text
    ''' and description keep the bare "L " and "Low Speed " prefixes.
    ''' </summary>
    Private Sub SetLow()
        My.Application.Log.WriteEntry("SetLow", TraceEventType.Start)
        Try
            _data = ""
            _progStr = "L "
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Low Speed "
            Else
                _viewStr = "低速 "
            End If

            If _inputDataPoint >= 1 Then
                Dim modTyp As String = _dataArray(1)
                If modTyp = "FD" Then
                    _data = "F0" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "FD L " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Forward low speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "前進 低速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "BK" Then
                    _data = "F1" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BK L " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Back low speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "後退 低速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "LT" Then
                    _data = "F2" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "LT L " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Left turn low speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "左折 低速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "RT" Then
                    _data = "F3" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "RT L " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Right turn low speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "右折 低速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                End If
            End If
            My.Application.Log.WriteEntry("SetLow", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetLow")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors SetLow, using the high-speed codes F8 to FB and the "H " prefix for a missing
    ''' or unknown direction.
    ''' </summary>
    Private Sub SetHi()
        My.Application.Log.WriteEntry("SetHi", TraceEventType.Start)
        Try
            _data = ""
            _progStr = "H "
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "High Speed "
            Else
                _viewStr = "高速 "
            End If

            If _inputDataPoint >= 1 Then
                Dim modTyp As String = _dataArray(1)
                If modTyp = "FD" Then
                    _data = "F8" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "FD H " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Forward high speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "前進 高速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "BK" Then
                    _data = "F9" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BK H " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Back high speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "後退 高速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "LT" Then
                    _data = "FA" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "LT H " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Left turn high speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "左折 高速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                ElseIf modTyp = "RT" Then
                    _data = "FB" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "RT H " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Right turn high speed " + GetNumInputData(2, _ViewType.STR)
                    Else
                        _viewStr = "右折 高速 " + GetNumInputData(2, _ViewType.STR)
                    End If
                End If
            End If
            My.Application.Log.WriteEntry("SetHi", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetHi")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The digit at index 1 picks code 61 to 64 and the count is read from index 2. For example,
    ''' BUZZ, 2, 3 gives "6203", "BUZZ2 3" and "Buzz2(PiPo) (3 Times)". An unknown digit leaves
    ''' _data empty.
    ''' </summary>
    Private Sub SetBuzz()
        My.Application.Log.WriteEntry("SetBuzz", TraceEventType.Start)
        Try
            _data = ""
            _progStr = "BUZZ "
            If My.Settings.MV_LanguageType = True Then
                _viewStr = "Buzz "
            Else
                _viewStr = "ブザー "
            End If

            If _inputDataPoint >= 1 Then
                Dim modTyp As String = _dataArray(1)
                If modTyp = "1" Then
                    _data = "61" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BUZZ1 " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Buzz1(PiPi) "
                    Else
                        _viewStr = "ブザー１(PiPi) "
                    End If
                    If GetNumInputData(2, _ViewType.DEC) <> "" Then
                        If My.Settings.MV_LanguageType = True Then
                            ' Singular "Time" only when the count text is exactly "1"; the
                            ' Japanese text uses 回 for any count.
                            _viewStr += "(" + GetNumInputData(2, _ViewType.DEC) + " " + CStr(IIf(GetNumInputData(2, _ViewType.DEC) = "1", "Time)", "Times)"))
                        Else
                            _viewStr &= "(" + GetNumInputData(2, _ViewType.DEC) + "回)"
                        End If
                    Else
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(  Times)"
                        Else
                            _viewStr += "(  回)"
                        End If
                    End If
                ElseIf modTyp = "2" Then
                    _data = "62" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BUZZ2 " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Buzz2(PiPo) "
                    Else
                        _viewStr = "ブザー２(PiPo) "
                    End If
                    If GetNumInputData(2, _ViewType.DEC) <> "" Then
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(" + GetNumInputData(2, _ViewType.DEC) + " " + CStr(IIf(GetNumInputData(2, _ViewType.DEC) = "1", "Time)", "Times)"))
                        Else
                            _viewStr &= "(" + GetNumInputData(2, _ViewType.DEC) + "回)"
                        End If
                    Else
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(  Times)"
                        Else
                            _viewStr += "(  回)"
                        End If
                    End If
                ElseIf modTyp = "3" Then
                    _data = "63" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BUZZ3 " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Buzz3(PoPi) "
                    Else
                        _viewStr = "ブザー３(PoPi) "
                    End If
                    If GetNumInputData(2, _ViewType.DEC) <> "" Then
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(" + GetNumInputData(2, _ViewType.DEC) + " " + CStr(IIf(GetNumInputData(2, _ViewType.DEC) = "1", "Time)", "Times)"))
                        Else
                            _viewStr &= "(" + GetNumInputData(2, _ViewType.DEC) + "回)"
                        End If
                    Else
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(  Times)"
                        Else
                            _viewStr += "(  回)"
                        End If
                    End If
                ElseIf modTyp = "4" Then
                    _data = "64" + GetNumInputData(2, _ViewType.HEX)
                    _progStr = "BUZZ4 " + GetNumInputData(2, _ViewType.DEC)
                    If My.Settings.MV_LanguageType = True Then
                        _viewStr = "Buzz4(Piiii) "
                    Else
                        _viewStr = "ブザー４(Piiii) "
                    End If
                    If GetNumInputData(2, _ViewType.DEC) <> "" Then
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(" + GetNumInputData(2, _ViewType.DEC) + " " + CStr(IIf(GetNumInputData(2, _ViewType.DEC) = "1", "Time)", "Times)"))
                        Else
                            _viewStr &= "(" + GetNumInputData(2, _ViewType.DEC) + "回)"
                        End If
                    Else
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr += "(  Times)"
                        Else
                            _viewStr += "(  回)"
                        End If
                    End If
                End If
            End If
            My.Application.Log.WriteEntry("SetBuzz", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetBuzz")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads the sensor at index 1, its state at index 2, the THEN label from index 4 and the ELSE
    ''' label after an optional ELSE token. _data becomes the sensor code, E4 to EF, followed by one
    ''' character for each label, with F meaning no label.
    ''' </summary>
    Private Sub SetIf()
        My.Application.Log.WriteEntry("SetIf", TraceEventType.Start)
        Try
            Dim Data_Num As String

            Dim Data_Num_Else As String

            Dim Data_E4_Num As String
            Dim Data_E4_Num_Else As String
            Dim intCnt As Integer

            _data = ""
            _progStr = "IF "
            _viewStr = "IF "

            ' Each sensor has separate ON and OFF codes. A state other than ON or OFF leaves _data
            ' empty and the text unfinished, and an unknown sensor keeps only "IF ".
            If _inputDataPoint >= 1 Then
                Dim modTyp As String = _dataArray(1)
                If modTyp = "IRL" Then   'IRL
                    If _dataArray(2) = "ON" Then
                        _data = "E4"
                        _progStr = "IF IRL ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the left infrared sensor is ON"
                        Else
                            _viewStr = "左赤外線センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "E6"
                        _progStr = "IF IRL OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the left infrared sensor is OFF"
                        Else
                            _viewStr = "左赤外線センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF IRL "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the left infrared sensor"
                        Else
                            _viewStr = "左赤外線センサが"
                        End If
                    End If
                ElseIf modTyp = "IRR" Then  'IRR
                    If _dataArray(2) = "ON" Then
                        _data = "E5"
                        _progStr = "IF IRR ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the right infrared sensor is ON"
                        Else
                            _viewStr = "右赤外線センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "E7"
                        _progStr = "IF IRR OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the right infrared sensor is OFF"
                        Else
                            _viewStr = "右赤外線センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF IRR "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the right infrared sensor"
                        Else
                            _viewStr = "右赤外線センサが"
                        End If
                    End If
                ElseIf modTyp = "UFL" Then  'UFL
                    If _dataArray(2) = "ON" Then
                        _data = "E8"
                        _progStr = "IF UFL ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom left sensor is ON"
                        Else
                            _viewStr = "左下前センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "EA"
                        _progStr = "IF UFL OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom left sensor is OFF"
                        Else
                            _viewStr = "左下前センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF UFL "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom left sensor is"
                        Else
                            _viewStr = "左下前センサが"
                        End If
                    End If
                ElseIf modTyp = "UFR" Then  'UFR
                    If _dataArray(2) = "ON" Then
                        _data = "E9"
                        _progStr = "IF UFR ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom right sensor is ON"
                        Else
                            _viewStr = "右下前センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "EB"
                        _progStr = "IF UFR OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom right sensor is OFF"
                        Else
                            _viewStr = "右下前センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF UFR "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the front bottom right sensor is"
                        Else
                            _viewStr = "右下前センサが"
                        End If
                    End If
                ElseIf modTyp = "UBL" Then  'UBL
                    If _dataArray(2) = "ON" Then
                        _data = "EC"
                        _progStr = "IF UBL ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the left is ON"
                        Else
                            _viewStr = "左下後センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "EE"
                        _progStr = "IF UBL OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the left is OFF"
                        Else
                            _viewStr = "左下後センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF UBL "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the left"
                        Else
                            _viewStr = "左下後センサが"
                        End If
                    End If
                ElseIf modTyp = "UBR" Then  'UBR
                    If _dataArray(2) = "ON" Then
                        _data = "ED"
                        _progStr = "IF UBR ON"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the right is ON"
                        Else
                            _viewStr = "右下後センサがON だったら"
                        End If
                    ElseIf _dataArray(2) = "OFF" Then
                        _data = "EF"
                        _progStr = "IF UBR OFF"
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the right is OFF"
                        Else
                            _viewStr = "右下後センサがOFFだったら"
                        End If
                    Else
                        _data = ""
                        _progStr = "IF UBR "
                        If My.Settings.MV_LanguageType = True Then
                            _viewStr = "If the back sensor under the right"
                        Else
                            _viewStr = "右下後センサが"
                        End If
                    End If
                End If
            End If

            'THEN
            Data_Num = ""
            ' F marks a missing THEN label. Digits 1, 2 at indexes 4 and 5 give "12" and hex "C";
            ' a 3 followed by ELSE gives "3", because ELSE is not a digit.
            Data_E4_Num = "F"
            If _inputDataPoint >= 4 Then
                If Asc(_dataArray(4)) >= 48 And Asc(_dataArray(4)) <= 57 Then
                    Data_Num = _dataArray(4)
                End If
                If _inputDataPoint >= 5 Then
                    If Asc(_dataArray(5)) >= 48 And Asc(_dataArray(5)) <= 57 Then
                        Data_Num &= _dataArray(5)
                    End If
                End If
                If Data_Num <> "" Then
                    Data_E4_Num = Hex(CInt(Data_Num))
                End If
            End If

            'ELSE
            intCnt = 6
            ' A one-digit THEN label puts ELSE at index 5, so index 6 already holds the first ELSE
            ' digit and the count stays 6. A two-digit label puts ELSE at index 6, so reading
            ' moves to 7. Either way, index 6 must exist, so the array needs at least seven slots.
            If _dataArray(6) = "ELSE" Then
                intCnt += 1
            End If
            Data_Num_Else = ""
            Data_E4_Num_Else = "F"
            ' For IF, IRL, ON, THEN, 3, ELSE, 5, this reads "5" at index 6 and stops, because 7 is
            ' past the last token.
            If _inputDataPoint >= intCnt Then
                If Asc(_dataArray(intCnt)) >= 48 And Asc(_dataArray(intCnt)) <= 57 Then
                    Data_Num_Else = _dataArray(intCnt)
                End If
                intCnt += 1
                If _inputDataPoint >= intCnt Then
                    If Asc(_dataArray(intCnt)) >= 48 And Asc(_dataArray(intCnt)) <= 57 Then
                        Data_Num_Else &= _dataArray(intCnt)
                    End If
                End If
                If Data_Num_Else <> "" Then
                    Data_E4_Num_Else = Hex(CInt(Data_Num_Else))
                End If
            End If

            ' Label characters go into _data only when a THEN label exists, with F standing in for
            ' a missing ELSE. For example, THEN 3 ELSE 5 gives "E435" and THEN 12 alone gives
            ' "E4CF". Without THEN, _data stays the two-character sensor code.
            If Data_E4_Num <> "F" Then
                _data &= Data_E4_Num & Data_E4_Num_Else
                _progStr &= " THEN " & Data_Num
                If My.Settings.MV_LanguageType = True Then
                    _viewStr &= " THEN [LABEL" & Data_Num & "]"
                Else
                    _viewStr &= " [ラベル" & Data_Num & ":]へ"
                End If
            End If
            ' The ELSE text is added on its own check, so it can appear in the source text and
            ' description even when no THEN label went into _data.
            If Data_E4_Num_Else <> "F" Then
                _progStr &= " ELSE " & Data_Num_Else
                If My.Settings.MV_LanguageType = True Then
                    _viewStr &= " ELSE [LABEL" & Data_Num_Else & "]"
                Else
                    _viewStr &= " 違う時は[ラベル" & Data_Num_Else & ":]へ"
                End If
            End If

            My.Application.Log.WriteEntry("SetIf", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetIf")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the first two characters of _data into the source keyword. Returns "" when _data is
    ''' empty or its prefix is not listed below.
    ''' </summary>
    Public Function getProgramStr() As String
        Dim retStr As String = ""

        If _data = "" Then
            Return retStr
        End If

        Dim modeTyp As String
        Dim data_Num As String = ""
        Dim data_then_Num As String = ""
        Dim data_else_Num As String = ""

        '数字
        If _data.Length = 4 Then
            ' For a four-character code the last two hex characters become the decimal number:
            ' "F40C" gives " 12" and "FD M 12", and "F4" gives no number and "FD M". For NEXT,
            ' "71FF" yields " 255", but its case does not use it.
            data_Num = _data.Substring(2, 2)
            data_Num = " " & Convert.ToInt32(data_Num, 16)

            ' An IF label nibble of F means no label and gives no text.
            If _data.Substring(2, 1) <> "F" Then
                ' The label parts are worked out for every four-character code, but only the E4
                ' case uses them. For example, "E435" gives " THEN 3" and " ELSE 5".
                data_then_Num = " THEN " & Convert.ToInt32(_data.Substring(2, 1), 16)
            End If

            If _data.Substring(3, 1) <> "F" Then
                data_else_Num = " ELSE " & Convert.ToInt32(_data.Substring(3, 1), 16)
            End If
        End If

        '先頭の2文字を判定
        modeTyp = _data.Substring(0, 2)
        ' Each case reverses a prefix written by SetBasic, SetLow, SetHi, SetBuzz or SetIf. Speed
        ' comes back as L, M or H from the code itself, so this output matches what SetFileData
        ' reads.
        Select Case modeTyp
            Case "F0"
                retStr = "FD L" & data_Num
            Case "F4"
                retStr = "FD M" & data_Num
            Case "F8"
                retStr = "FD H" & data_Num
            Case "F1"
                retStr = "BK L" & data_Num
            Case "F5"
                retStr = "BK M" & data_Num
            Case "F9"
                retStr = "BK H" & data_Num
            Case "F2"
                retStr = "LT L" & data_Num
            Case "F6"
                retStr = "LT M" & data_Num
            Case "FA"
                retStr = "LT H" & data_Num
            Case "F3"
                retStr = "RT L" & data_Num
            Case "F7"
                retStr = "RT M" & data_Num
            Case "FB"
                retStr = "RT H" & data_Num
            Case "FC"
                retStr = "LR" & data_Num
            Case "FD"
                retStr = "RR" & data_Num
            Case "10"
                retStr = "LABEL" & data_Num
            Case "71"
                retStr = "NEXT"
            Case "AA"
                retStr = "END"
            Case "00"
                retStr = "STOP" & data_Num
            Case "70"
                retStr = "FOR" & data_Num
            Case "61"
                retStr = "BUZZ1" & data_Num
            Case "62"
                retStr = "BUZZ2" & data_Num
            Case "63"
                retStr = "BUZZ3" & data_Num
            Case "64"
                retStr = "BUZZ4" & data_Num
            Case "E4"
                ' "E435" gives "IF IRL ON THEN 3 ELSE 5", "E4CF" gives "IF IRL ON THEN 12", and a
                ' bare "E4" gives "IF IRL ON".
                retStr = "IF IRL ON" & data_then_Num & data_else_Num
        End Select

        Return retStr
    End Function
End Class
