''' <summary>
''' The program's module for the card reader/writer driver. It holds the structures and values the
''' forms use with the driver, and hands each DTSA_* call on to the driver library (stubs/DTSA, a
''' managed stand-in for the reader and its driver DLL, called as managed code).
''' </summary>
Public Module DigiV99999

    '日報印刷の対象運行
    Public Structure StcNippo
        Dim StrDriverCD As String   '乗務員コード
        Dim StrCarCD As String      '車輌コード
        Dim DatTimeS As Date        '開始日時
        Dim DatTimeE As Date        '終了日時
        Dim StrEdaNo As String      '枝番
    End Structure

    '日報の出力先
    Public Enum PipeMode
        Paper = 3   '印刷
    End Enum

    Public Function DTSA_Open(ByVal hWnd As Integer, ByVal rwNo As Integer, ByVal iniName As String, ByVal appName As String) As Integer
        Return DTSA.DTSA_Open(hWnd, rwNo, iniName, appName)
    End Function

    Public Function DTSA_Close(ByVal hWnd As Integer) As Integer
        Return DTSA.DTSA_Close(hWnd)
    End Function

    Public Function DTSA_CardRead(ByVal rwNo As Integer, ByVal mode As Integer, ByRef saveFileNum As Integer, ByVal fileName As System.Text.StringBuilder) As Integer
        Return DTSA.DTSA_CardRead(rwNo, mode, saveFileNum, fileName)
    End Function

    Public Function DTSA_DataRead(ByVal fileName As System.Text.StringBuilder, ByRef saveFileNum As Integer, ByVal fullPath As System.Text.StringBuilder) As Integer
        Return DTSA.DTSA_DataRead(fileName, saveFileNum, fullPath)
    End Function

    Public Function DTSA_GetCardReadSaveFilePath(ByVal index As Integer, ByVal filePath As System.Text.StringBuilder) As Integer
        Return DTSA.DTSA_GetCardReadSaveFilePath(index, filePath)
    End Function

    Public Function DTSA_OptionDataRead(ByVal filePath As String) As Integer
        Return DTSA.DTSA_OptionDataRead(filePath)
    End Function

    Public Function DTSA_GetOpt_BasicInfo(ByRef info As DTSA.OPTDATA_BASICINFO_TBL) As Integer
        Return DTSA.DTSA_GetOpt_BasicInfo(info)
    End Function

    Public Function DTSA_CardInit(ByVal rwNo As Integer, ByVal mode As Integer, ByVal driverCode As Integer, ByVal a As Integer, ByVal b As Integer) As Integer
        Return DTSA.DTSA_CardInit(rwNo, mode, driverCode, a, b)
    End Function
End Module
