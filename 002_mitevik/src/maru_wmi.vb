' Reads hardware and operating-system properties through WMI into module-level fields and turns
' them into a short machine identification code. Get_WMI must run first: it fills the SK_ and CK_
' fields, strComputerName and strManufacturer, which SikiCode then reads to build a 20-character
' code of two-digit and one-digit groups split by a dash. Most groups are the last digits of the
' sum of character codes of one property. Sikiadd does not read the WMI fields and reduces any
' string of at least 18 characters to three capital letters.
Imports System.Windows.Forms
Imports System.Management

Module maru_wmi
    ''' <summary>
    ''' Slots for the code groups: SikiCode writes CL2 indexes 1 to 8 and CL1 indexes 1 to 3, and
    ''' because they are module-level they keep their values between calls.
    ''' </summary>
    Public CL1(25) As String
    Public CL2(25) As String

    Public WMIST(1000) As String
    Private ht As New Hashtable

    ''' <summary>
    ''' Fields declared without a type are Object; Get_WMI stores strings in them.
    ''' </summary>
    Public SK_DiskSize
    Public SK_DiskSerial
    Public SK_Pname
    Public SK_Pid
    Public SK_BoadPrd
    Public SK_BoadVer
    Public SK_OSVER
    Public SK_OSSerial
    Public SK_OSInstDate

    Public CK_Ositch1 As String
    Public CK_Ositch2 As String
    Public SK_Model
    Public SK_Memry
    Public SK_CID1
    Public SK_CID2

    Public OS_Level As Integer
    Public strComputerName As String
    Public strManufacturer As String
    Public strSystemType As String
    Public strTPM As String
    Public WMIMAX As Integer


    ''' <summary>
    ''' Runs one query per WMI class on the same searcher by swapping its query string. For the OS,
    ''' board, product and computer-system classes every instance is visited, so the last one
    ''' returned wins. A property that comes back null makes ToString throw, which leaves the later
    ''' fields unfilled.
    ''' </summary>
    Sub Get_WMI()
        Dim objWMIService As New System.Management.ManagementObjectSearcher
        Dim objItems As System.Management.ManagementObjectCollection
        Dim objItem As System.Management.ManagementObject

        '**** OSの識別 ****
        objWMIService.Query.QueryString = "SELECT * FROM Win32_OperatingSystem"
        objItems = objWMIService.Get
        For Each objItem In objItems
            strComputerName = objItem("csname").ToString()
            SK_OSVER = objItem("caption").ToString()
            SK_OSSerial = objItem("serialnumber").ToString()
            SK_OSInstDate = objItem("installdate").ToString()

            CK_Ositch1 = objItem("systemdirectory").ToString()
            CK_Ositch2 = objItem("windowsdirectory").ToString()
        Next

        objWMIService.Query.QueryString = "Select * from Win32_LogicalDisk"
        objItems = objWMIService.Get
        ' icnt1 starts at 0, so the disk loop keeps only the first logical disk.
        Dim icnt1 As Integer
        For Each objItem In objItems
            SK_DiskSize = objItem("size").ToString()
            SK_DiskSerial = objItem("volumeserialnumber").ToString()
            icnt1 = icnt1 + 1
            If icnt1 >= 1 Then Exit For
        Next

        '**** CPUの識別 ****
        objWMIService.Query.QueryString = "Select * from Win32_Processor"
        objItems = objWMIService.Get
        For Each objItem In objItems
            SK_Pname = objItem("name").ToString()
            SK_Pid = objItem("ProcessorId").ToString()
            ' The processor loop reuses the counter, which is already 1 or more here, so it also
            ' stops after the first processor.
            icnt1 = icnt1 + 1
            If icnt1 >= 1 Then Exit For
        Next
        objWMIService.Query.QueryString = "Select * from Win32_BaseBoard"
        objItems = objWMIService.Get
        For Each objItem In objItems
            SK_BoadPrd = objItem("Product").ToString()
            SK_BoadVer = objItem("Version").ToString()
        Next
        objWMIService.Query.QueryString = "Select * from Win32_ComputerSystemProduct"
        objItems = objWMIService.Get
        For Each objItem In objItems
            SK_CID1 = objItem("IdentifyingNumber").ToString()
            SK_CID2 = objItem("UUID").ToString()
        Next

        objWMIService.Query.QueryString = "SELECT * FROM Win32_ComputerSystem"
        objItems = objWMIService.Get
        For Each objItem In objItems
            strManufacturer = objItem("manufacturer").ToString()
            SK_Model = objItem("model").ToString()
            SK_Memry = objItem("TotalPhysicalMemory").ToString()
        Next

    End Sub


    Public Function SikiCode() As String
        Dim i, J As Integer
        Dim DS, DM1, DM0, DM2 As String
        Dim sk1 As String
        Dim sk2 As String

        DS = "DiskSize:" & SK_DiskSize & vbCrLf
        DM1 = "DiskSerial:" & SK_DiskSerial & vbCrLf

        sk1 = "Pname:" & SK_Pname & vbCrLf
        sk2 = "Pid:" & SK_Pid & vbCrLf

        sk1 = sk1 + "BoadPrd:" & SK_BoadPrd & vbCrLf
        sk2 = sk2 + "BoadVer:" & SK_BoadVer & vbCrLf

        sk1 = sk1 + "OSVER:" & SK_OSVER & vbCrLf
        sk2 = sk2 + "OSInstDate:" & SK_OSInstDate & vbCrLf

        sk1 = sk1 + "Ositch1:" & CK_Ositch1 & vbCrLf
        sk2 = sk2 + "Ositch2:" & CK_Ositch2 & vbCrLf

        sk1 = sk1 + "Model:" & SK_Model & vbCrLf
        sk2 = sk2 + "Memry:" & SK_Memry & vbCrLf

        sk1 = sk1 + "CID1:" & SK_CID1 & vbCrLf
        sk2 = sk2 + "CID2:" & SK_CID2 & vbCrLf

        DM2 = "Serial:" & SK_OSSerial

        ' The checks run in order and each match overwrites the previous one, so the last matching
        ' caption text decides; XP and Vista give levels 1 and 2, the later listed versions level
        ' 3.
        If InStr(SK_OSVER, "Windows XP") > 0 Then
            OS_Level = 1
            CL2(1) = "31"
        End If
        If InStr(SK_OSVER, "Windows Vi") > 0 Then
            OS_Level = 2
            CL2(1) = "32"
        End If
        If InStr(SK_OSVER, "Windows 7") > 0 Then
            OS_Level = 3
            CL2(1) = "33"
        End If
        If InStr(SK_OSVER, "Windows 8") > 0 Then
            OS_Level = 3
            CL2(1) = "34"
        End If
        If InStr(SK_OSVER, "Windows 10") > 0 Then
            OS_Level = 3
            CL2(1) = "35"
        End If
        If InStr(SK_OSVER, "Windows 11") > 0 Then
            OS_Level = 3
            CL2(1) = "36"
        End If
        ' When no caption matched, CL2(1) is still empty on a first call and Val gives 0, so the
        ' code falls back to 37 with level 5.
        If Val(CL2(1)) = 0 Then
            OS_Level = 5
            CL2(1) = "37"
        End If

        ' Last two characters of the disk size, left-padded so a short or empty size still gives
        ' two characters.
        CL2(2) = Microsoft.VisualBasic.Right("00" & SK_DiskSize, 2)

        ' Each block below sums the character codes of one property and keeps the last two decimal
        ' digits. Example: "AB" gives 65 + 66 = 131, Str makes " 131", Trim drops the sign space,
        ' and Right of "0000131" gives "31"; an empty property gives "00".
        Dim Sum_T As Long
        Dim MS_T As Integer
        Sum_T = 0
        MS_T = Len(SK_Pname)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_Pname, i, 1))
            i = i + 1
        Loop
        CL2(3) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)

        Sum_T = 0
        MS_T = Len(SK_Model)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_Model, i, 1))
            i = i + 1
        Loop
        CL2(4) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)

        Sum_T = 0
        MS_T = Len(SK_Memry)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_Memry, i, 1))
            i = i + 1
        Loop
        CL2(5) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)

        Sum_T = 0
        MS_T = Len(SK_Pid)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_Pid, i, 1))
            i = i + 1
        Loop
        CL2(6) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)

        Sum_T = 0
        MS_T = Len(SK_OSSerial)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_OSSerial, i, 1))
            i = i + 1
        Loop
        CL2(7) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)
        ' An OS serial whose sum ends in 00, which includes an empty serial, ends the function
        ' with an empty code.
        If CL2(7) = "00" Then
            SikiCode = ""
            Exit Function
        End If

        Sum_T = 0
        MS_T = Len(SK_BoadPrd)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_BoadPrd, i, 1))
            i = i + 1
        Loop
        CL2(8) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 2)

        ' Last character of the volume serial as one digit; Val turns a non-digit such as a hex
        ' letter into 0, and an empty serial gives "0".
        CL1(1) = Trim(Str(Val(Microsoft.VisualBasic.Right("0" & SK_DiskSerial, 1))))

        ' Same Pid sum as CL2(6), but only its last digit is kept.
        Sum_T = 0
        MS_T = Len(SK_Pid)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_Pid, i, 1))
            i = i + 1
        Loop
        CL1(2) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 1)

        Sum_T = 0
        MS_T = Len(SK_CID1)
        i = 1
        Do Until i > MS_T
            Sum_T = Sum_T + Asc(Mid(SK_CID1, i, 1))
            i = i + 1
        Loop
        CL1(3) = Microsoft.VisualBasic.Right("0000" & Microsoft.VisualBasic.Trim(Str(Sum_T)), 1)

        ' Six two-character groups, a dash, two more two-character groups and three single digits:
        ' 12 + 1 + 7 = 20 characters.
        SikiCode = CL2(1) & CL2(2) & CL2(3) & CL2(4) & CL2(5) & CL2(6) & "-" & CL2(7) & CL2(8) & CL1(1) & CL1(2) & CL1(3)

    End Function

    ''' <summary>
    ''' Splits the first 18 characters of DM1 into three interleaved groups of six, positions
    ''' 1,4,...,16, 2,5,...,17 and 3,6,...,18, and maps each group to one letter. DM1 must have at
    ''' least 18 characters: a shorter string leaves a group short, and Asc of the empty Mid result
    ''' throws.
    ''' </summary>
    Public Function Sikiadd(ByVal DM1) As String
        Dim DM2, DM3, DM4 As String

        DM2 = Mid(DM1, 1, 1) & Mid(DM1, 4, 1) & Mid(DM1, 7, 1) & Mid(DM1, 10, 1) & Mid(DM1, 13, 1) & Mid(DM1, 16, 1)
        DM3 = Mid(DM1, 2, 1) & Mid(DM1, 5, 1) & Mid(DM1, 8, 1) & Mid(DM1, 11, 1) & Mid(DM1, 14, 1) & Mid(DM1, 17, 1)
        DM4 = Mid(DM1, 3, 1) & Mid(DM1, 6, 1) & Mid(DM1, 9, 1) & Mid(DM1, 12, 1) & Mid(DM1, 15, 1) & Mid(DM1, 18, 1)

        Dim wmsg1, wmsg2, wmsg3 As Long
        Dim wstr1, wstr2, wstr3 As String
        Dim i As Integer

        wmsg1 = 0
        wmsg2 = 0
        wmsg3 = 0

        For i = 1 To 6
            wmsg1 = wmsg1 + Asc(Mid(DM2, i, 1))
            wmsg2 = wmsg2 + Asc(Mid(DM3, i, 1))
            wmsg3 = wmsg3 + Asc(Mid(DM4, i, 1))
        Next i

        ' Mod binds tighter than +, so each sum becomes a letter A to Z; a group sum of 400 gives
        ' 400 Mod 26 = 10 and Chr(75), "K".
        wstr1 = Chr(65 + wmsg1 Mod 26)
        wstr2 = Chr(65 + wmsg2 Mod 26)
        wstr3 = Chr(65 + wmsg3 Mod 26)

        Sikiadd = (wstr1 & wstr2 & wstr3)

    End Function

End Module
