' Stand-in for the GSM modem and for the remote station behind it. Modes (second argument):
'   modem      talks AT on stdin/stdout like the modem (PIN, registration, signal, SMS in PDU
'              mode, ATD/+++/ATH); after CONNECT it answers the frames as the station.
'   local      the station on a serial cable: frames only, no password.
'   host:port  the station as a TCP client of Zenrilin's listener.
' socat gives stdin/stdout a serial port: socat pty,raw,echo=0,link=COM5 EXEC:"mono StationModem.exe station.dat modem"
' Every answer is built from the request and the data file (first argument), lines KEY=value:
' NAME PHONE PASSWORD SERIAL VERSION FEATURES VBAT RSSI DO FLAG PIN REG CSQ ANSWER ACK once each;
' repeated: AI=f1,f2,min,max,name,unit,value  DI=name,state  CNT=name,unit,count,flow
' MB=f1,f2,name,unit,value  MATH=value  OW=min,max,name,unit,value
' HIST=yyMMddHHmmss,event(1 hex),channel(2 hex),value[,flow]  MINMAX=yyMMddHHmmss,event,channel,value
' ALARM=yyMMddHHmmss,event(2),channel(2),value,text,unit  SMS=sender,text
' Lines SMS=sender,text put into the file <data>.sms are delivered at the next AT+CMGL.
' The data file is read again at each frame once it has changed, so values can be edited while it runs.
Module StationModem
    ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    ReadOnly Conf As New Dictionary(Of String, String)
    ReadOnly Rows As New Dictionary(Of String, List(Of String()))
    ReadOnly Inbox As New List(Of String()) ' index, status (0 unread, 1 read), sender, text
    Dim DataFile As String, InS As Stream, OutS As Stream
    Dim IsModem, Remote, Logged As Boolean
    Dim DoMask, SmsIndex, SmsRef As Integer
    Dim Stamp As Date

    Function Main(ByVal Args() As String) As Integer
        DataFile = Args(0)
        Load()
        DoMask = Val(G("DO", "0"))
        IsModem = Args(1) = "modem"
        If Args(1).Contains(":") Then
            Dim C As New TcpClient(Args(1).Split(":"c)(0), CInt(Args(1).Split(":"c)(1)))
            InS = C.GetStream() : OutS = InS
        Else
            InS = Console.OpenStandardInput() : OutS = Console.OpenStandardOutput()
        End If
        Run()
        Return 0
    End Function

    ' (Re)reads the data file if it changed; its SMS lines go to the inbox only the first time.
    Sub Load()
        If File.GetLastWriteTime(DataFile) = Stamp Then Return
        Dim First = Stamp = Nothing
        Stamp = File.GetLastWriteTime(DataFile) : Conf.Clear() : Rows.Clear()
        For Each L In File.ReadAllLines(DataFile)
            If First OrElse Not L.StartsWith("SMS=") Then AddLine(L)
        Next
    End Sub

    Sub AddLine(ByVal L As String)
        Dim i = L.IndexOf("=")
        If i < 1 OrElse L.StartsWith("'") Then Return
        Dim K = L.Substring(0, i).Trim.ToUpper, V = L.Substring(i + 1)
        If K = "SMS" Then SmsIndex += 1 : Inbox.Add({CStr(SmsIndex), "0", V.Split(","c)(0), V.Substring(V.IndexOf(",") + 1)}) : Return
        Conf(K) = V
        If Not Rows.ContainsKey(K) Then Rows(K) = New List(Of String())
        Rows(K).Add(V.Split(","c))
    End Sub

    Function G(ByVal K As String, Optional ByVal Def As String = "") As String
        Return If(Conf.ContainsKey(K), Conf(K), Def)
    End Function

    Function R(ByVal K As String) As List(Of String())
        Return If(Rows.ContainsKey(K), Rows(K), New List(Of String()))
    End Function

    ' The listed columns of every row of K, each after a comma.
    Function Cols(ByVal K As String, ByVal ParamArray Idx() As Integer) As String
        Cols = ""
        For Each Row In R(K)
            For Each i In Idx : Cols &= "," & Row(i) : Next
        Next
    End Function

    Sub Send(ByVal S As String)
        Dim B = Latin1.GetBytes(S)
        OutS.Write(B, 0, B.Length) : OutS.Flush()
        Console.Error.WriteLine("> " & S.Trim)
    End Sub

    Sub Reply(ByVal ParamArray Lines() As String)
        For Each L In Lines : Send(vbCrLf & L & vbCrLf) : Next
    End Sub

    ' One loop for the three modes. Mode 0: AT commands, 1: PDU after the "> " prompt, 2: frames.
    Sub Run()
        Dim Mode = If(IsModem, 0, 2), Line = "", Frame = "", Plus = 0, b As Integer
        Remote = IsModem
        Do
            b = InS.ReadByte()
            If b < 0 Then Exit Do
            Dim Ch = ChrW(b)
            If Mode = 2 Then
                If Ch = "#" Then
                    Frame = "#"
                ElseIf Frame <> "" AndAlso Ch = vbCr Then
                    OnFrame(Frame) : Frame = ""
                ElseIf Frame <> "" Then
                    Frame &= Ch
                ElseIf Ch = "+" AndAlso IsModem Then
                    Plus += 1
                    If Plus = 3 Then Mode = 0 : Reply("OK")
                End If
                If Ch <> "+" Then Plus = 0
            ElseIf Mode = 1 Then
                If b = 26 Then Mode = 0 : OnPdu(Line) : Line = ""
                If b = 27 Then Mode = 0 : Line = "" : Reply("OK")
                If b > 32 AndAlso b < 127 Then Line &= Ch
            ElseIf Ch = vbCr Then
                Mode = OnCommand(Line.Trim) : Line = ""
            ElseIf b >= 32 Then
                Line &= Ch
            End If
        Loop
    End Sub

    ' Answers an AT command line; gives the next mode.
    Function OnCommand(ByVal L As String) As Integer
        If L = "" Then Return 0
        Console.Error.WriteLine("< " & L)
        Dim U = L.ToUpper
        If U = "AT+CPIN?" Then
            Reply("+CPIN: " & G("PIN", "READY"), "OK")
        ElseIf U = "AT+CREG?" Then
            Reply("+CREG: 0," & G("REG", "1"), "OK")
        ElseIf U = "AT+CSQ" Then
            Reply("+CSQ: " & G("CSQ", "20") & ",99", "OK")
        ElseIf U.StartsWith("AT+CMGL=") Then
            Dim Spool = DataFile & ".sms"
            If File.Exists(Spool) Then
                For Each S In File.ReadAllLines(Spool) : AddLine(S) : Next
                File.Delete(Spool)
            End If
            Dim Stat = CStr(Val(Mid(L, 9)))
            For Each M In Inbox.Where(Function(x) x(1) = Stat)
                Reply("+CMGL: " & M(0) & "," & M(1) & ",," & M(3).Length, DeliverPdu(M(2), M(3)))
                M(1) = "1"
            Next
            Reply("OK")
        ElseIf U.StartsWith("AT+CMGD=") Then
            Inbox.RemoveAll(Function(x) x(0) = CStr(Val(Mid(L, 9))))
            Reply("OK")
        ElseIf U.StartsWith("AT+CMGS=") Then
            Send(vbCrLf & "> ")
            Return 1
        ElseIf U.StartsWith("ATD") Then
            Dim Result = If(L.Substring(3).TrimStart("T"c).TrimEnd(";"c) = G("PHONE"), G("ANSWER", "CONNECT 9600"), "NO CARRIER")
            Reply(Result)
            Logged = False
            If Result.StartsWith("CONNECT") Then Return 2
        ElseIf U.StartsWith("AT") Then
            Reply("OK")
        Else
            Reply("ERROR")
        End If
        Return 0
    End Function

    ' An SMS-SUBMIT PDU from AT+CMGS: the station answers a command carrying "msgid=N;" with #01.
    Sub OnPdu(ByVal P As String)
        Dim Pos = 2 + 2 * Hx(P, 0), Fo = Hx(P, Pos), ALen = Hx(P, Pos + 4)
        Dim Num = If(P.Substring(Pos + 6, 2) = "91", "+", "") & Swap(P.Substring(Pos + 8, ALen + ALen Mod 2)).TrimEnd("F"c)
        Pos += 8 + ALen + ALen Mod 2 + 4
        If (Fo And &H18) = &H10 Then Pos += 2
        If (Fo And &H18) = &H18 Then Pos += 14
        Dim Text = Unpack(P.Substring(Pos + 2), Hx(P, Pos))
        Console.Error.WriteLine("SMS to " & Num & ": " & Text)
        SmsRef += 1
        Reply("+CMGS: " & SmsRef, "OK")
        If Num = G("PHONE") AndAlso Text.StartsWith("msgid=") Then
            AddLine("SMS=" & G("PHONE") & ",#010000" & CLng(Val(Mid(Text, 7))).ToString("00000000") & G("ACK", "65"))
        End If
    End Sub

    Function Hx(ByVal P As String, ByVal i As Integer) As Integer
        Return Convert.ToInt32(P.Substring(i, 2), 16)
    End Function

    ' Swaps each digit pair, as addresses and time stamps are stored in a PDU.
    Function Swap(ByVal D As String) As String
        If D.Length Mod 2 = 1 Then D &= "F"
        Swap = ""
        For i = 0 To D.Length - 1 Step 2 : Swap &= D(i + 1) & D(i) : Next
    End Function

    ' SMS-DELIVER PDU without SMSC: sender, 7-bit alphabet, time stamp of now.
    Function DeliverPdu(ByVal From As String, ByVal Text As String) As String
        Dim N = From.TrimStart("+"c)
        Return "0004" & N.Length.ToString("X2") & If(From.StartsWith("+"), "91", "81") & Swap(N) & "0000" &
            Swap(Now.ToString("yyMMddHHmmss") & "00") & Text.Length.ToString("X2") & Pack(Text)
    End Function

    ' GSM 7-bit default alphabet: ASCII apart from @ $ _.
    Function Pack(ByVal T As String) As String
        Dim Acc As Long = 0, Bits = 0, S = ""
        For Each C In T
            Acc = Acc Or (CLng(If(C = "@", 0, If(C = "$", 2, If(C = "_", 17, AscW(C) And 127)))) << Bits) : Bits += 7
            While Bits >= 8 : S &= (Acc And 255).ToString("X2") : Acc >>= 8 : Bits -= 8 : End While
        Next
        Return If(Bits > 0, S & Acc.ToString("X2"), S)
    End Function

    Function Unpack(ByVal H As String, ByVal N As Integer) As String
        Dim Acc As Long = 0, Bits = 0, i = 0, S = ""
        While S.Length < N
            If Bits < 7 Then Acc = Acc Or (CLng(Hx(H, i)) << Bits) : Bits += 8 : i += 2
            Dim C = CInt(Acc And 127)
            S &= If(C = 0, "@", If(C = 2, "$", If(C = 17, "_", ChrW(C))))
            Acc >>= 7 : Bits -= 7
        End While
        Return S
    End Function

    ' "#" + checksum (sum of the payload bytes, two hex digits) + ";" + payload.
    Sub OnFrame(ByVal F As String)
        Dim P = Mid(F, 5), Sum = 0
        Load()
        For Each C In P : Sum += AscW(C) : Next
        Console.Error.WriteLine("< " & F)
        If F.Length < 4 OrElse Val("&H" & Mid(F, 2, 2)) <> (Sum And 255) Then Return
        For Each A In Answer(P)
            Sum = 0
            For Each C In A : Sum += AscW(C) : Next
            Send("#" & (Sum And 255).ToString("X2") & ";" & A & vbCr)
        Next
    End Sub

    Function Answer(ByVal P As String) As List(Of String)
        Dim Out As New List(Of String), Cmd = Left(P, 2), Arg = Mid(P, 3), i = CInt(Val(Left(Arg, 1)))
        If Remote AndAlso Not Logged AndAlso Cmd <> "55" Then Return Out
        Dim DiMask = 0
        For n = 0 To R("DI").Count - 1
            If R("DI")(n)(1).Trim = "1" Then DiMask += 1 << n
        Next
        Select Case Cmd
            Case "55" : Logged = Arg = G("PASSWORD") : Out.Add("AA" & If(Logged, "1", "0"))
            Case "40" : Out.Add("BF")
            Case "43" : Out.Add("BC," & G("FEATURES") & "," & G("VERSION") & "," & G("SERIAL") & "," & G("NAME") & "," & G("VBAT") & "," & G("RSSI"))
            Case "20" : Out.Add("DF" & Cols("CNT", 2))
            Case "22" : Out.Add("DD" & Cols("CNT", 3))
            Case "23", "47", "48"
                If Cmd = "47" Then DoMask = DoMask Or (1 << i)
                If Cmd = "48" Then DoMask = DoMask And Not (1 << i)
                Out.Add("DC," & DiMask & "," & DoMask & "," & G("FLAG", "0") & Cols("AI", 6))
            Case "24" : Out.Add("DB," & G("VBAT"))
            Case "25" : Out.Add("DA" & Cols("AI", 0, 1, 2, 3, 4, 5))
            Case "26" : Out.Add("D9" & Cols("DI", 0))
            Case "27" : Out.Add("D8" & Cols("CNT", 0, 1))
            Case "2C" : Out.Add("D3" & Cols("MB", 0, 1, 2, 3))
            Case "2D" : Out.Add("D2" & Cols("MB", 4))
            Case "29" : Out.Add("D6" & Cols("MATH", 0))
            Case "35" : Out.Add("CA" & Cols("OW", 0, 1, 2, 3))
            Case "36" : Out.Add("C9" & Cols("OW", 4))
            Case "49" : If i < R("AI").Count Then Out.Add("B6;" & String.Join(";", R("AI")(i), 0, 4))
            Case "61" : Out.Add("1E" & DiMask.ToString("X2") & DoMask.ToString("X2") & CInt(Val(G("FLAG", "0"))).ToString("X4") & Cols("AI", 6).Replace(",", ";").TrimStart(";"c))
            Case "63" : If i < R("CNT").Count Then Out.Add("9C" & R("CNT")(i)(2))
            Case "56" ' first-generation log from a record index: one frame per record
                Dim H = R("HIST")
                For n = CInt(Val("&H" & Left(Arg, 4))) To H.Count - 1
                    Dim Ch = CInt(Val("&H" & H(n)(2)))
                    Out.Add("A9" & n.ToString("X4") & H.Count.ToString("X4") & H(n)(0) & H(n)(1) & Hex(If(Ch < 12, Ch, Ch - 8)) & H(n)(3))
                Next
            Case "57" : R("HIST").Clear() : Out.Add("A80") : Out.Add("A81")
            Case "30" : Logs(Out, "HIST", Arg, 12, "CF")
            Case "37" : Logs(Out, "MINMAX", Arg, 6, "C8")
            Case "31" ' alarms, counted down to 0, then the end mark
                Dim Al = R("ALARM")
                For n = 0 To Al.Count - 1
                    Out.Add("CD" & (Al.Count - 1 - n).ToString("X2") & Al(n)(0) & CInt(Val(Al(n)(1))).ToString("00") & CInt(Val(Al(n)(2))).ToString("00") & "," & Al(n)(3) & "," & Al(n)(4) & "," & Al(n)(5))
                Next
                Out.Add("19")
            Case "32" : R("ALARM").Clear() : Out.Add("CD0") : Out.Add("CD1")
            Case "FF" : Out.Add("1A")
        End Select
        Return Out
    End Function

    ' Second-generation history (#CF) and min/max (#C8) records from a date on, counted down, then #19.
    Sub Logs(ByVal Out As List(Of String), ByVal K As String, ByVal Since As String, ByVal Width As Integer, ByVal Code As String)
        Dim Sel = R(K).Where(Function(x) Left(x(0), Width) >= Left(Since, Width)).ToList
        For n = 0 To Sel.Count - 1
            Dim X = Sel(n), Cnt = (Sel.Count - n).ToString("X")
            If Code = "CF" Then
                Out.Add("CF," & Cnt & "," & Left(X(0), 6) & "," & Mid(X(0), 7, 6) & "," & X(1) & X(2) & "," & X(3) & "," & If(X.Length > 4, X(4), ""))
            Else
                Out.Add("C8," & Cnt & "," & X(0) & X(1) & X(2) & "," & X(3))
            End If
        Next
        Out.Add("19")
    End Sub
End Module
