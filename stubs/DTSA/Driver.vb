'*******************************************************************************
'*  Stand-in for the card reader/writer and its Windows driver DLL (the DTSA_*
'*  functions). The device cannot be had here, so this plain stand-in keeps only
'*  the functions and the structure the program calls, with the driver's return
'*  codes. The reader is a folder named by [DTSA] Reader in the settings file; the
'*  inserted card is the plain text file card.txt in it. A card (and a recorder
'*  data file *.d01) holds lines
'*      driver,<driver code the card was initialized with>
'*      trip,<driver name>,<driver code>,<car name>,<car code>,<start yyyy/MM/dd HH:mm:ss>,
'*           <end>,<start odometer, 0.1 km>,<end odometer, 0.1 km>,<top speed, 0.1 km/h>
'*  Reading saves each trip as a trip file (the trip line plus the read time)
'*  under <DataFolder>\Data\Public\RecData\yyyyMMdd\.
'*******************************************************************************
Public Structure OPTDATA_BASICINFO_TBL
    Public szDriverName As String
    Public lDriverCode As Integer
    Public szCarName As String
    Public lCarCode As Integer
    Public lRecStartTime As Integer     'seconds since 1970/01/01 00:00:00
    Public lRecEndTime As Integer
    Public lReadTime As Integer
    Public lRecStartDistance As Integer '0.1 km
    Public lRecEndDistance As Integer
    Public lMaxSpd_Low As Integer       '0.1 km/h
End Structure

Public Module Driver
    Private Const OK As Integer = 0
    Private Const READED As Integer = 11        'a trip that was read before
    Private Const NOCARD As Integer = 1000
    Private Const INIREADERR As Integer = 4100
    Private Const PRMERR As Integer = 8000
    Private Const NORW As Integer = 9000
    Private Const NOINIT As Integer = 9020
    Private Const FILEREADERR As Integer = 11001
    Private Const FILEWRITEERR As Integer = 11002
    Private Const FILEFORMERR As Integer = 11003

    Private Const TIMEFORM As String = "yyyy/MM/dd HH:mm:ss"
    Private ReadOnly dtBase As New Date(1970, 1, 1)

    Private strReader As String = ""        'reader folder, "" when the settings name none
    Private strRecData As String = ""       'where read trips are saved, "" until opened
    Private blnOpen As Boolean
    Private ReadOnly lstSaved As New List(Of String)
    Private ReadOnly lstSavedRet As New List(Of Integer)
    Private strOptData() As String          'the trip file read by DTSA_OptionDataRead

    Public Function DTSA_Open(ByVal hWnd As Integer, ByVal rwNo As Integer, ByVal iniName As String, ByVal appName As String) As Integer
        Dim strSection As String = ""
        Dim strDataFolder As String = "."
        Try
            strReader = ""
            For Each strLine As String In File.ReadAllLines(iniName, Encoding.UTF8)
                strLine = strLine.Trim
                If strLine.StartsWith("[") Then
                    strSection = strLine
                ElseIf strLine.Contains("=") Then
                    Dim strKey As String = strSection & strLine.Substring(0, strLine.IndexOf("=")).Trim
                    Dim strValue As String = strLine.Substring(strLine.IndexOf("=") + 1).Trim
                    If String.Equals(strKey, "[DTSA]Reader", StringComparison.OrdinalIgnoreCase) Then strReader = strValue
                    If String.Equals(strKey, "[PathName]DataFolder", StringComparison.OrdinalIgnoreCase) Then strDataFolder = strValue
                End If
            Next
        Catch ex As Exception
            Return INIREADERR
        End Try
        Dim strIniFolder As String = Path.GetDirectoryName(Path.GetFullPath(iniName))
        strRecData = Path.Combine(Path.Combine(strIniFolder, strDataFolder), "Data", "Public", "RecData")
        If strReader <> "" Then strReader = Path.Combine(strIniFolder, strReader)
        blnOpen = True
        Return If(strReader = "", NORW, OK)
    End Function

    Public Function DTSA_Close(ByVal hWnd As Integer) As Integer
        blnOpen = False
        Return OK
    End Function

    Public Function DTSA_CardRead(ByVal rwNo As Integer, ByVal mode As Integer, ByRef saveFileNum As Integer, ByVal fileName As StringBuilder) As Integer
        Dim lRet As Integer = FncCard()
        If lRet <> OK Then Return lRet
        fileName.Length = 0
        fileName.Append(FncCardPath)
        Return FncSaveTrips(FncCardPath, saveFileNum)
    End Function

    Public Function DTSA_DataRead(ByVal fileName As StringBuilder, ByRef saveFileNum As Integer, ByVal fullPath As StringBuilder) As Integer
        If strRecData = "" Then Return NOINIT
        Dim lRet As Integer = FncSaveTrips(fileName.ToString, saveFileNum)
        If lRet = OK AndAlso lstSaved.Count > 0 Then
            fullPath.Length = 0
            fullPath.Append(lstSaved(lstSaved.Count - 1))
        End If
        Return lRet
    End Function

    ''' <summary>
    ''' Gives the i-th file (from 1) saved by the last card or data read: 0, or 11 when that trip
    ''' had been read before.
    ''' </summary>
    Public Function DTSA_GetCardReadSaveFilePath(ByVal index As Integer, ByVal filePath As StringBuilder) As Integer
        If index < 1 Or index > lstSaved.Count Then Return PRMERR
        filePath.Length = 0
        filePath.Append(lstSaved(index - 1))
        Return lstSavedRet(index - 1)
    End Function

    Public Function DTSA_OptionDataRead(ByVal filePath As String) As Integer
        strOptData = Nothing
        Dim strFields() As String
        Try
            strFields = File.ReadAllText(filePath, Encoding.UTF8).Trim.Split(","c)
        Catch ex As Exception
            Return FILEREADERR
        End Try
        If strFields.Length <> 10 OrElse Not IsDate(strFields(4)) OrElse Not IsDate(strFields(5)) OrElse Not IsDate(strFields(9)) Then Return FILEFORMERR
        strOptData = strFields
        Return OK
    End Function

    Public Function DTSA_GetOpt_BasicInfo(ByRef info As OPTDATA_BASICINFO_TBL) As Integer
        If strOptData Is Nothing Then Return NOINIT
        info.szDriverName = strOptData(0)
        info.lDriverCode = CInt(Val(strOptData(1)))
        info.szCarName = strOptData(2)
        info.lCarCode = CInt(Val(strOptData(3)))
        info.lRecStartTime = CInt((CDate(strOptData(4)) - dtBase).TotalSeconds)
        info.lRecEndTime = CInt((CDate(strOptData(5)) - dtBase).TotalSeconds)
        info.lRecStartDistance = CInt(Val(strOptData(6)))
        info.lRecEndDistance = CInt(Val(strOptData(7)))
        info.lMaxSpd_Low = CInt(Val(strOptData(8)))
        info.lReadTime = CInt((CDate(strOptData(9)) - dtBase).TotalSeconds)
        Return OK
    End Function

    ''' <summary>
    ''' Clears the trips on the inserted card and writes the driver code given.
    ''' </summary>
    Public Function DTSA_CardInit(ByVal rwNo As Integer, ByVal mode As Integer, ByVal driverCode As Integer, ByVal a As Integer, ByVal b As Integer) As Integer
        Dim lRet As Integer = FncCard()
        If lRet <> OK Then Return lRet
        Try
            File.WriteAllText(FncCardPath, "driver," & driverCode & vbCrLf, New UTF8Encoding(False))
        Catch ex As Exception
            Return FILEWRITEERR
        End Try
        Return OK
    End Function

    Private Function FncCardPath() As String
        Return Path.Combine(strReader, "card.txt")
    End Function

    Private Function FncCard() As Integer
        If Not blnOpen Then Return NOINIT
        If strReader = "" Then Return NORW
        If Not File.Exists(FncCardPath) Then Return NOCARD
        Return OK
    End Function

    ''' <summary>
    ''' Saves every trip of a card or data file as a trip file. A trip saved before keeps its file
    ''' and is reported as 11; another trip of the same driver, car and start gets the next branch
    ''' number.
    ''' </summary>
    Private Function FncSaveTrips(ByVal strSource As String, ByRef saveFileNum As Integer) As Integer
        Dim strLines() As String
        lstSaved.Clear()
        lstSavedRet.Clear()
        saveFileNum = 0
        Try
            strLines = File.ReadAllLines(strSource, Encoding.UTF8)
        Catch ex As Exception
            Return FILEREADERR
        End Try
        Try
            For Each strLine As String In strLines
                Dim strFields() As String = strLine.Trim.Split(","c)
                If strFields(0) <> "trip" Then Continue For
                If strFields.Length <> 10 OrElse Not IsDate(strFields(5)) OrElse Not IsDate(strFields(6)) Then Return FILEFORMERR
                Dim dtStart As Date = CDate(strFields(5))
                Dim strTrip As String = String.Join(",", strFields, 1, 9)
                Dim strFolder As String = Path.Combine(strRecData, dtStart.ToString("yyyyMMdd"))
                Dim strName As String = dtStart.ToString("yyyyMMddHHmmss") & "_" & CInt(Val(strFields(2))).ToString("00000000") & "_" & CInt(Val(strFields(4))).ToString("00000000") & "_"
                Directory.CreateDirectory(strFolder)
                Dim intRet As Integer = OK
                Dim intEdaNo As Integer = 1
                Dim strFile As String = Path.Combine(strFolder, strName & "001.dts")
                Do While File.Exists(strFile)
                    If File.ReadAllText(strFile, Encoding.UTF8).StartsWith(strTrip & ",") Then
                        intRet = READED
                        Exit Do
                    End If
                    intEdaNo += 1
                    strFile = Path.Combine(strFolder, strName & intEdaNo.ToString("000") & ".dts")
                Loop
                If intRet = OK Then File.WriteAllText(strFile, strTrip & "," & Now.ToString(TIMEFORM) & vbCrLf, New UTF8Encoding(False))
                lstSaved.Add(strFile)
                lstSavedRet.Add(intRet)
            Next
        Catch ex As Exception
            Return FILEWRITEERR
        End Try
        saveFileNum = lstSaved.Count
        Return OK
    End Function
End Module
