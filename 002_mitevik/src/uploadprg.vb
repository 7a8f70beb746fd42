' Pushes one user's locally held settings to SQL Server by updating rows keyed by the user's id.
' HoniUpLoad is the entry point and runs each upload step in a fixed sequence, yielding to the UI
' between steps. Each loop walks a fixed-size array and maps its index to a gnumber band in
' usergam: 101–116, 201–216, 301–316 and 401–432. Every upload opens its own connection from
' ConnectMojiB and filters on UserCode. The row in usersg is then updated with display and sound
' settings.
Imports System.Data.SqlClient
Imports System.IO
Module uploadprg
    ''' <summary>
    ''' Shared by ChaUpload and ManUpload, it holds the lowercased last three characters of the
    ''' current file path, which become gtype; it keeps the value of the last file that existed.
    ''' </summary>
    Dim GazouK As String
    '//************************************************
    '//* SystemSeigyo
    '//************************************************
    Public Sub HoniUpLoad()
        ' Each DoEvents lets the window process messages between the steps, which all run
        ' synchronously on the calling thread.
        Application.DoEvents()
        UpLoad_System()
        Application.DoEvents()
        ChaUpload()
        Application.DoEvents()
        ManUpload()
        Application.DoEvents()
        Talkupload()
        Application.DoEvents()
        KaoUpLoad()
        Application.DoEvents()
        SgDataUpLoad()
        Application.DoEvents()
        UpLoadSet()
    End Sub

    '//************************************************
    '//* ChaUpload
    '//************************************************
    Public Sub ChaUpload()
        Dim E_FLAG As Boolean
        Dim CNT1 As Short
        CNT1 = 0
        ' Runs for CNT1 = 0 through 15, so sixteen rows with gnumber 101 to 116 are always
        ' written, whether or not a file exists.
        Do
            Application.DoEvents()
            If File.Exists(PFNM(CNT1)) Then
                ' Takes the extension from the path text alone, e.g. "C:\a\b.PNG" gives "png"; a
                ' four-letter extension such as ".jpeg" yields "peg".
                GazouK = LCase(Right(PFNM(CNT1), 3))
                E_FLAG = UpLoad_chara(PFNM(CNT1), 101 + CNT1, GazouK)
            Else
                ' A missing file still updates its slot, clearing guse instead of leaving the
                ' earlier image in place.
                E_FLAG = UpLoad_chara_no(101 + CNT1)
            End If
            CNT1 = CNT1 + 1
        Loop Until CNT1 > 15
    End Sub
    Public Sub ManUpload()
        Dim E_FLAG As Boolean
        Dim CNT1 As Short
        CNT1 = 0
        ' Same pattern as ChaUpload, using MFNM and the gnumber band 201 to 216.
        Do
            Application.DoEvents()
            If File.Exists(MFNM(CNT1)) Then
                GazouK = LCase(Right(MFNM(CNT1), 3))
                E_FLAG = UpLoad_chara(MFNM(CNT1), 201 + CNT1, GazouK)
            Else
                E_FLAG = UpLoad_chara_no(201 + CNT1)
            End If
            CNT1 = CNT1 + 1
        Loop Until CNT1 > 15
    End Sub
    Public Sub Talkupload()
        Dim E_FLAG As Boolean
        Dim CNT1 As Short
        CNT1 = 0
        Do
            Application.DoEvents()
            If File.Exists(VoiceFNM(CNT1)) Then
                ' The TalkTxt entry at the same index is stored as gtext, whether or not the voice
                ' file exists.
                E_FLAG = UpLoad_Talk(VoiceFNM(CNT1), TalkTxt(CNT1), 301 + CNT1)
            Else
                E_FLAG = UpLoad_Talk_no(TalkTxt(CNT1), 301 + CNT1)
            End If
            CNT1 = CNT1 + 1
        Loop Until CNT1 > 15
    End Sub
    Public Sub KaoUpLoad()
        Dim E_FLAG As Boolean
        Dim CNT1 As Short
        CNT1 = 0
        ' Runs for indices 0 through 31, so KaoTxt must hold at least 32 entries; rows 401 to 432
        ' get text only.
        Do
            Application.DoEvents()
            E_FLAG = UpLoad_Kao(KaoTxt(CNT1), 401 + CNT1)
            CNT1 = CNT1 + 1
        Loop Until CNT1 > 31
    End Sub
    Public Sub SgDataUpLoad()
        Dim ssqls As String = ""
        Dim ssqls01 As String
        Dim ssqls02 As String
        Dim ssqls03 As String
        Dim ssqls04 As String
        Dim ssqls05 As String
        Dim ssqls06 As String
        Dim ssqls07 As String
        Dim ssqls08 As String
        Dim ssqls09 As String
        Dim SndVolUse1 As Byte
        Dim PCSndVolUse1 As Byte
        Dim PCSndSpeedUse1 As Byte
        ' Each Select picks one of three stored presets by index 0, 1 or 2; any other index leaves
        ' the Byte at its default of 0, which is then written.
        Select Case SndVolUse
            Case 0
                SndVolUse1 = SndVol1
            Case 1
                SndVolUse1 = SndVol2
            Case 2
                SndVolUse1 = SndVol3
        End Select
        Select Case PCSndVolUse
            Case 0
                PCSndVolUse1 = PCSndVol1
            Case 1
                PCSndVolUse1 = PCSndVol2
            Case 2
                PCSndVolUse1 = PCSndVol3
        End Select
        Select Case PCSndSpeedUse
            Case 0
                PCSndSpeedUse1 = PCSndSpeed1
            Case 1
                PCSndSpeedUse1 = PCSndSpeed2
            Case 2
                PCSndSpeedUse1 = PCSndSpeed3
        End Select
        ' Numeric settings are concatenated straight into the SQL text, while the font names and
        ' user id go in as parameters.
        ssqls01 = "UPDATE usersg SET chano=1,chazoom=100,manzoom=100"
        ssqls02 = ",talkfontname=@talkfontname,talkfontsize=" & TalkFontSize
        ssqls03 = ",talkfontcol=" & TalkFontCol & ",talkfontbold=" & TalkFontBold & ",talkfontitalic=" & TalkFontItalic
        ssqls04 = ",kaofontname=@kaofontname,kaofontsize=" & KaoFontSize
        ssqls05 = ",kaofontcol=" & KaoFontCol & ",kaofontbold=" & KaoFontBold & ",kaofontitalic=" & KaoFontItalic
        ssqls06 = ",sndvol=" & SndVolUse1 & ",pcsndvol=" & PCSndVolUse1 & ",pcsndspeed=" & PCSndSpeedUse1
        ssqls07 = ",talktm=" & TalkTM & ",talkhyo1=" & TalkHyo1 & ",talkhyo2=" & TalkHyo2 & ",talksyu=" & TalkSyu
        ssqls08 = ",mantm=" & ManTM & ",kaotm=" & KaoTM & ",manhyo1=" & ManHyo1 & ",kaohyo1=" & KaoHyo1 & ",readtime=" & ReadTime
        ' cmdno is always set to 880 in the same statement that stores the settings.
        ssqls09 = ",cmdno=880 WHERE userid=@userid"
        ssqls = ssqls01 & ssqls02 & ssqls03 & ssqls04 & ssqls05 & ssqls06 & ssqls07 & ssqls08 & ssqls09
        Using sConnB As New SqlConnection(ConnectMojiB)
            Dim sqlcomB As New SqlCommand(ssqls, sConnB)
            ' If(x, "") sends an empty string instead of Nothing, because AddWithValue cannot
            ' infer a type from Nothing.
            sqlcomB.Parameters.AddWithValue("@talkfontname", If(TalkFontName, ""))
            sqlcomB.Parameters.AddWithValue("@kaofontname", If(KaoFontName, ""))
            sqlcomB.Parameters.AddWithValue("@userid", If(UserCode, ""))
            sConnB.Open()
            sqlcomB.ExecuteNonQuery()
        End Using
    End Sub
    Private Function UpLoad_chara(D1 As String, N1 As Integer, S1 As String) As Boolean
        Dim E_Flag As Boolean
        E_Flag = False
        ' Reads the whole file into memory; an empty file gives Length 0, so bin is declared with
        ' upper bound -1 and is a zero-length array.
        Dim stream As New FileStream(D1, FileMode.Open, FileAccess.Read)
        Dim bin(CInt(stream.Length - 1)) As Byte
        stream.Read(bin, 0, bin.Length)
        stream.Close()
        Dim sSQLs As String
        ' N1 is an Integer, so concatenating it yields only digits; the row must already exist,
        ' since an UPDATE that matches nothing adds no row.
        sSQLs = "UPDATE usergam SET gdata= @pic,guse=1,gtype=@gtype WHERE userid = @userid AND gnumber=" & N1
        Using Sqlconb As New SqlConnection(ConnectMojiB)
            Dim Sqlcomb As New SqlCommand(sSQLs, Sqlconb)
            ' The declared size matches the array length so the full file contents are sent as
            ' binary.
            Sqlcomb.Parameters.Add("@pic", SqlDbType.Binary, bin.Length).Value = bin
            Sqlcomb.Parameters.AddWithValue("@gtype", If(S1, ""))
            Sqlcomb.Parameters.AddWithValue("@userid", If(UserCode, ""))
            Sqlconb.Open()
            Sqlcomb.ExecuteNonQuery()
        End Using
        ' Returns True whenever it gets this far; a failure to open the file or run the query
        ' throws instead of returning False.
        E_Flag = True
        Return E_Flag
    End Function
    Private Function UpLoad_chara_no(N1 As Integer) As Boolean
        Dim E_Flag As Boolean
        E_Flag = False
        Dim sSQLs As String
        ' Writes a fixed binary literal to gdata and sets guse to 0, leaving gtype as it was.
        sSQLs = "UPDATE usergam SET gdata=0x0001e240,guse=0 WHERE userid = @userid AND gnumber=" & N1
        Using connection As New SqlConnection(ConnectMojiB)
            Dim Sqlcom = New SqlCommand(sSQLs, connection)
            Sqlcom.Parameters.AddWithValue("@userid", If(UserCode, ""))
            connection.Open()
            Sqlcom.ExecuteNonQuery()
        End Using
        E_Flag = True
        Return E_Flag
    End Function
    Private Function UpLoad_Talk(D1 As String, D2 As String, N1 As Integer) As Boolean
        Dim E_Flag As Boolean
        E_Flag = False
        Dim stream As New FileStream(D1, FileMode.Open, FileAccess.Read)
        Dim bin(CInt(stream.Length - 1)) As Byte
        stream.Read(bin, 0, bin.Length)
        stream.Close()
        Dim sSQLs As String
        ' Same as UpLoad_chara but writes gtext instead of gtype.
        sSQLs = "UPDATE usergam SET gdata= @pic,guse=1,gtext=@gtext WHERE userid = @userid AND gnumber=" & N1
        Using Sqlconb As New SqlConnection(ConnectMojiB)
            Dim Sqlcomb As New SqlCommand(sSQLs, Sqlconb)
            Sqlcomb.Parameters.Add("@pic", SqlDbType.Binary, bin.Length).Value = bin
            Sqlcomb.Parameters.AddWithValue("@gtext", If(D2, ""))
            Sqlcomb.Parameters.AddWithValue("@userid", If(UserCode, ""))
            Sqlconb.Open()
            Sqlcomb.ExecuteNonQuery()
        End Using
        E_Flag = True
        Return E_Flag
    End Function
    Private Function UpLoad_Talk_no(D2 As String, N1 As Integer) As Boolean
        Dim E_Flag As Boolean
        E_Flag = False
        Dim sSQLs As String
        ' Clears the sound data like UpLoad_chara_no yet still stores the text.
        sSQLs = "UPDATE usergam SET gdata=0x0001e240,guse=0,gtext=@gtext WHERE userid = @userid AND gnumber=" & N1
        Using Sqlconb As New SqlConnection(ConnectMojiB)
            Dim Sqlcomb As New SqlCommand(sSQLs, Sqlconb)
            Sqlcomb.Parameters.AddWithValue("@gtext", If(D2, ""))
            Sqlcomb.Parameters.AddWithValue("@userid", If(UserCode, ""))
            Sqlconb.Open()
            Sqlcomb.ExecuteNonQuery()
        End Using
        E_Flag = True
        Return E_Flag
    End Function
    Private Function UpLoad_Kao(D1 As String, N1 As Integer) As Boolean
        Dim E_Flag As Boolean
        E_Flag = False
        Dim sSQLs As String
        ' gdata is left untouched here; only the text and guse=0 change.
        sSQLs = "UPDATE usergam SET guse=0,gtext=@gtext WHERE userid = @userid AND gnumber=" & N1
        Using Sqlconb As New SqlConnection(ConnectMojiB)
            Dim Sqlcomb As New SqlCommand(sSQLs, Sqlconb)
            Sqlcomb.Parameters.AddWithValue("@gtext", If(D1, ""))
            Sqlcomb.Parameters.AddWithValue("@userid", If(UserCode, ""))
            Sqlconb.Open()
            Sqlcomb.ExecuteNonQuery()
        End Using
        E_Flag = True
        Return E_Flag
    End Function
End Module
