' Declares the constants, native entry points and one structure that .NET code needs to drive a
' native record database DLL through Platform Invoke. A caller gets an Integer file handle from
' dbfOpen or dbfOpenEx, passes it as pFile to the record, index, lock, user, messaging and logging
' functions, and releases it with dbfClose. Failure state is read with the argument-less dbfError
' and cleared with dbfResetError, so it is not tied to one handle. Data buffers cross as IntPtr,
' leaving allocation and freeing to the caller. The constants supply the selector, mode and error
' values those calls take and return.
Imports System.Runtime.InteropServices

Namespace sample1
Module SlamDB
    ''' <summary>
    ''' Width of the inline szAppEXE field in TDBF_USER; changing it moves ttOpen, ttAccess and
    ''' dwTimeOut, so it must keep matching the native structure.
    ''' </summary>
    Public Const MAX_PATH = 260
    ''' <summary>
    ''' Windows reserves message numbers below WM_USER (&amp;H400 = 1024) for system messages, so
    ''' the DBFN_* codes are built above it.
    ''' </summary>
    Public Const WM_USER = &H400
    
    ' dbfGetProperty / dbfSetProperty defines
    Public Const DBFPROP_HANDLE = 1
    ''' <summary>
    ''' Selectors for the nProperty argument of dbfProperty, which writes the requested value into
    ''' its ByRef Long uValue; the ids run consecutively from 1 up to DBFPROP_VERSION = 13.
    ''' </summary>
    Public Const DBFPROP_SIZE = 2
    Public Const DBFPROP_LOCKS = 3
    Public Const DBFPROP_RECORDS = 4
    Public Const DBFPROP_TABLE = 5
    Public Const DBFPROP_INDEXES = 6
    Public Const DBFPROP_USERS = 7
    Public Const DBFPROP_READONLY = 8
    Public Const DBFPROP_MULTI = 9
    Public Const DBFPROP_LZW = 10
    Public Const DBFPROP_NETWORK = 11
    Public Const DBFPROP_LOGMODE = 12
    Public Const DBFPROP_VERSION = 13

    ' dbfIndexGetProperty / dbfIndexSetProperty defines
    Public Const DBFIDXPROP_TYPE = 1
    ''' <summary>
    ''' Selectors for dbfIndexProperty, which names the index by string in szIndex rather than by
    ''' handle; the ids run from 1 to 6.
    ''' </summary>
    Public Const DBFIDXPROP_POS = 2
    Public Const DBFIDXPROP_LEN = 3
    Public Const DBFIDXPROP_TRANSLATE = 4
    Public Const DBFIDXPROP_DUPLICATES = 5
    Public Const DBFIDXPROP_SIZEKEY = 6

    ' DB logging modes
    Public Const DBFLOG_DISABLE = 0            ' Logging is disabled.
    ''' <summary>
    ''' Passed as nLogMode to dbfLogging; the values behave as bit flags, so DBFLOG_READWRITE = 3
    ''' equals DBFLOG_READ (1) Or DBFLOG_WRITE (2).
    ''' </summary>
    Public Const DBFLOG_READ = 1               ' Get calls are logged.
    Public Const DBFLOG_WRITE = 2              ' Set/Delete calls are logged.
    Public Const DBFLOG_READWRITE = 3          ' Get/Set/Delete calls are logged.

    ' index types (dbfIndexCreate nType)
    Public Const DBFIDX_BINARY = 0             ' Binary comparison.
    ''' <summary>
    ''' Passed as nType to dbfIndexCreate, so a zero nType selects DBFIDX_BINARY.
    ''' </summary>
    Public Const DBFIDX_INTEGER = 1            ' Integer comparison.
    Public Const DBFIDX_FLOAT = 2              ' Float comparison.
    Public Const DBFIDX_CURRENCY = 3           ' Currency comparison.
    Public Const DBFIDX_DATE = 4               ' Date comparison.

    ' dbfTimeMake date format for nComponents
    Public Const DBFDATE_TIMESTRUCT = 0        ' TimeStruct: gYear, gMonth, gDay, gHour, gMinute, gSecond.
    ''' <summary>
    ''' These values overlap the DBFTIME_* numbers below; for example, DBFDATE_SYSTEMTIME and
    ''' DBFTIME_HOUR are both 1. The constant name, not the number, tells which meaning a call
    ''' intends.
    ''' </summary>
    Public Const DBFDATE_SYSTEMTIME = 1        ' SystemTime: gYear, gMonth, gDayOfWeek, gDay, gHour, gMinute, gSecond, gMilliseconds.
    Public Const DBFDATE_YYYYMMDD = 2          ' Year-Month-Day (ex. 20011231).
    Public Const DBFDATE_MMDDYYYY = 3          ' Month-Day-Year (ex. 12312001).
    Public Const DBFDATE_DDMMYYYY = 4          ' Day-Month-Year (ex. 31122001).

    ' dbfTimeMake time format for nComponents
    Public Const DBFTIME_HOUR = 1              ' 1-12 (or 0-23)
    ''' <summary>
    ''' Every range listed in this group fits easily in a 32-bit Integer; the largest value is 366.
    ''' </summary>
    Public Const DBFTIME_MINUTE = 2            ' 0-59
    Public Const DBFTIME_SECOND = 3            ' 0-59
    ' Sun=0, Mon=1, ..., Sat=6
    ' Jan 1=1, Jan 2=2, ..., Dec 31=365/366
    Public Const DBFTIME_DAYOFYEAR = 4         ' 1-366
    Public Const DBFTIME_DAYOFWEEK = 5         ' 0-6
    Public Const DBFTIME_WEEKOFYEAR = 6        ' 0-53
    Public Const DBFTIME_MONTHOFYEAR = 7       ' 1-12
    Public Const DBFTIME_DAYSINMONTH = 8       ' 28-31
    Public Const DBFTIME_DAYSINYEAR = 9        ' 365/366
    Public Const DBFTIME_ISLEAPYEAR = 10       ' TRUE or FALSE

    ' Notification procedure reasons (passed as nParam)
    Public Const DBFN_CHANGED = (WM_USER + 800) ' The database has changed.
    ''' <summary>
    ''' Each reason is WM_USER plus an offset: DBFN_CHANGED = 1024 + 800 = 1824, rising by one to
    ''' DBFN_CUSTOM = 1829. dbfNotifyProc takes the callback address and window handle as plain
    ''' Integers.
    ''' </summary>
    Public Const DBFN_ERROR = (WM_USER + 801)   ' An error has occurred.
    Public Const DBFN_MESSAGE = (WM_USER + 802) ' A message has been received.
    Public Const DBFN_CLOSE = (WM_USER + 803)   ' The database is closing.
    Public Const DBFN_USERLOG = (WM_USER + 804) ' A user log has been made.
    Public Const DBFN_CUSTOM = (WM_USER + 805)

    ' Compression values for dbfSetRecord/dbfSetRecordEx/nCompress parameter.
    Public Const DBF_COMPRESS_NONE = 0         ' No compression.
    ''' <summary>
    ''' Only dbfSetRecordEx takes nCompress, together with nRatio; dbfSetRecord has no compression
    ''' argument.
    ''' </summary>
    Public Const DBF_COMPRESS_RLE = 1          ' Repetitive Length Encoded compression.
    Public Const DBF_COMPRESS_LZW = 2          ' Lempel-Ziv-Walsh

    ' Error return values
    Public Const DBFERROR_OK = 0
    ''' <summary>
    ''' Codes are consecutive from DBFERROR_OK = 0, and any nonzero value is a failure, which is why
    ''' sample1 can test dbfError() directly as a Boolean.
    ''' </summary>
    Public Const DBFERROR_UNKNOWN = 1
    Public Const DBFERROR_FILENOTFOUND = 2
    Public Const DBFERROR_ACCESSDENIED = 3
    Public Const DBFERROR_BUSY = 4
    Public Const DBFERROR_READWRITE = 5
    Public Const DBFERROR_FILEOPEN = 6
    Public Const DBFERROR_INVALIDHANDLE = 7
    Public Const DBFERROR_OUTOFRANGE = 8
    Public Const DBFERROR_INVALIDPARAM = 9
    Public Const DBFERROR_INVALIDINDEX = 10
    Public Const DBFERROR_CORRUPTED = 11
    Public Const DBFERROR_OUTOFMEMORY = 12
    Public Const DBFERROR_FILELIMIT = 13
    Public Const DBFERROR_USERLIMIT = 14
    Public Const DBFERROR_INDEXLIMIT = 15
    Public Const DBFERROR_UNSUPPORTED = 16
    Public Const DBFERROR_DISCONNECTED = 17
    Public Const DBFERROR_READONLY = 18
    Public Const DBFERROR_DUPLICATE = 19
    Public Const DBFERROR_UNREGISTERED = 20

    ''' <summary>
    ''' None of these Declare statements names Ansi or Unicode, so Visual Basic marshals String
    ''' arguments as ANSI text. Integer is 32 bits and Long is 64 bits in .NET, which fixes the
    ''' argument widths the DLL receives. Each Alias is the exported name actually bound.
    ''' </summary>
    Declare Sub dbfAbout Lib "SLAM32.DLL" Alias "__TDB045" (ByVal hParent As Integer)
    ''' <summary>
    ''' pFile is the Integer returned by dbfOpen or dbfOpenEx; sample1 closes it once at the end so
    ''' that locks held through the handle are released.
    ''' </summary>
    Declare Function dbfClose Lib "SLAM32.DLL" Alias "__TDB007" (ByVal pFile As Integer) As Integer
    ''' <summary>
    ''' szName becomes the index's identity for later calls such as dbfIndexDelete, dbfIsIndex,
    ''' dbfKeyToRecord and dbfSeek.
    ''' </summary>
    Declare Function dbfIndexCreate Lib "SLAM32.DLL" Alias "__TDB008" (ByVal pFile As Integer, ByVal szName As String, ByVal uPos As Integer, ByVal uLen As Integer, ByVal nType As Integer, ByVal nTranslate As Integer, ByVal nDuplicates As Integer, ByVal pKeys As Integer) As Integer
    ''' <summary>
    ''' hCallback is an Integer address rather than a delegate, so no delegate marshaling happens;
    ''' lParam is an Integer handed through alongside it.
    ''' </summary>
    Declare Function dbfEnumerate Lib "SLAM32.DLL" Alias "__TDB033" (ByVal hCallback As Integer, ByVal lParam As Integer) As Integer
    Declare Function dbfIndexDeleteAll Lib "SLAM32.DLL" Alias "__TDB010" (ByVal pFile As Integer) As Integer
    Declare Function dbfIndexDelete Lib "SLAM32.DLL" Alias "__TDB009" (ByVal pFile As Integer, ByVal szName As String) As Integer
    Declare Function dbfDeleteRecord Lib "SLAM32.DLL" Alias "__TDB029" (ByVal pFile As Integer, ByVal uRecord As Integer) As Integer
    ''' <summary>
    ''' Takes no file handle, so the error it reports is library-wide rather than per database;
    ''' compare the result with the DBFERROR_* codes.
    ''' </summary>
    Declare Function dbfError Lib "SLAM32.DLL" Alias "__TDB002" () As Integer
    ''' <summary>
    ''' nErr takes one of the DBFERROR_* codes, such as the value just returned by dbfError.
    ''' </summary>
    Declare Function dbfErrorInfo Lib "SLAM32.DLL" Alias "__TDB003" (ByVal nErr As Integer, ByRef szError As String) As Integer
    Declare Function dbfGetFileName Lib "SLAM32.DLL" Alias "__TDB037" (ByVal pFile As Integer, ByRef szFile As String) As Integer
    Declare Function dbfGetMessage Lib "SLAM32.DLL" Alias "__TDB043" (ByVal pFile As Integer, ByRef szMessage As String, ByRef ttSent As Long, ByRef nUser As Integer, ByRef uMsgSize As Long) As Integer
    ''' <summary>
    ''' hDataPtr must point at unmanaged memory the caller owns, and uSize is ByRef so the DLL can
    ''' report a size back.
    ''' </summary>
    Declare Function dbfGetRecord Lib "SLAM32.DLL" Alias "__TDB028" (ByVal pFile As Integer, ByVal uRecord As Integer, ByVal hDataPtr As IntPtr, ByRef uSize As Long) As Integer
    Declare Function dbfGetRecordEx Lib "SLAM32.DLL" Alias "__TDB027" (ByVal pFile As Integer, ByVal uRecord As Integer, ByVal hDataPtr As IntPtr, ByRef uSize As Long, ByVal szKey As String, ByVal szIndex As String) As Integer
    Declare Function dbfGetUserData Lib "SLAM32.DLL" Alias "__TDB039" (ByVal pFile As Integer, ByVal hDataPtr As IntPtr, ByRef uSize As Long) As Integer
    Declare Function dbfIndexEnum Lib "SLAM32.DLL" Alias "__TDB055" (ByVal pFile As Integer, ByVal hCallback As Integer, ByVal lParam As Integer) As Integer
    Declare Function dbfIndexProperty Lib "SLAM32.DLL" Alias "__TDB056" (ByVal pFile As Integer, ByVal szIndex As String, ByVal nProperty As Integer, ByRef uValue As Long) As Integer
    Declare Function dbfIsIndex Lib "SLAM32.DLL" Alias "__TDB011" (ByVal pFile As Integer, ByVal szName As String) As Integer
    Declare Function dbfIsLocked Lib "SLAM32.DLL" Alias "__TDB021" (ByVal pFile As Integer, ByVal uRecord As Integer) As Integer
    ''' <summary>
    ''' dbfKeyToRecord and dbfRecordToKey convert in opposite directions between a key position in
    ''' the named index and a record number, each returning its answer through a ByRef Long.
    ''' </summary>
    Declare Function dbfKeyToRecord Lib "SLAM32.DLL" Alias "__TDB015" (ByVal pFile As Integer, ByVal szName As String, ByVal uKey As Integer, ByRef uRecord As Long) As Integer
    Declare Function dbfKeyValue Lib "SLAM32.DLL" Alias "__TDB012" (ByVal pFile As Integer, ByVal szName As String, ByVal uKey As Integer, ByVal hDataPtr As IntPtr) As Integer
    Declare Function dbfLastFunction Lib "SLAM32.DLL" Alias "__TDB004" (ByVal pFile As Integer, ByRef szFunction As String) As Integer
    Declare Function dbfLastWrite Lib "SLAM32.DLL" Alias "__TDB031" (ByVal pFile As Integer, ByRef ttBuf As Long, ByRef nUser As Integer) As Integer
    Declare Function dbfLock Lib "SLAM32.DLL" Alias "__TDB017" (ByVal pFile As Integer, ByVal uRecord As Integer) As Integer
    Declare Function dbfLockInfo Lib "SLAM32.DLL" Alias "__TDB022" (ByVal pFile As Integer, ByVal uRecord As Integer, ByRef nUser As Integer) As Integer
    ''' <summary>
    ''' uArray is passed ByRef, so the DLL receives the address of a single Long, and uCount tells
    ''' it how many consecutive values to read from there. dbfUnlockRange uses the same pairing.
    ''' </summary>
    Declare Function dbfLockRange Lib "SLAM32.DLL" Alias "__TDB018" (ByVal pFile As Integer, ByRef uArray As Long, ByVal uCount As Integer) As Integer
    Declare Function dbfLogging Lib "SLAM32.DLL" Alias "__TDB053" (ByVal pFile As Integer, ByVal nLogMode As Integer, ByVal szLogFile As String, ByVal nReset As Integer) As Integer
    Declare Function dbfNotifyProc Lib "SLAM32.DLL" Alias "__TDB044" (ByVal pFile As Integer, ByVal hCallback As Integer, ByVal hWnd As Integer, ByVal lParam As Integer) As Integer
    Declare Function dbfNotifySend Lib "SLAM32.DLL" Alias "__TDB058" (ByVal pFile As Integer, ByVal nParamOverride As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' The returned Integer is the pFile handle every per-file function expects.
    ''' </summary>
    Declare Function dbfOpen Lib "SLAM32.DLL" Alias "__TDB006" (ByVal szFile As String) As Integer
    ''' <summary>
    ''' nNoCreate, nReadOnly and nMultiUser are Integer flags rather than Boolean; uTableSize is the
    ''' same kind of value dbfReset takes.
    ''' </summary>
    Declare Function dbfOpenEx Lib "SLAM32.DLL" Alias "__TDB005" (ByVal szFile As String, ByVal nNoCreate As Integer, ByVal nReadOnly As Integer, ByVal nMultiUser As Integer, ByVal uTableSize As Integer, ByVal dwTimeOut As Integer) As Integer
    Declare Function dbfPack Lib "SLAM32.DLL" Alias "__TDB023" (ByVal pFile As Integer, ByVal szBackupFile As String) As Integer
    Declare Function dbfProperty Lib "SLAM32.DLL" Alias "__TDB030" (ByVal pFile As Integer, ByVal nProperty As Integer, ByRef uValue As Long) As Integer
    Declare Function dbfRecordToKey Lib "SLAM32.DLL" Alias "__TDB016" (ByVal pFile As Integer, ByVal szName As String, ByVal uRecord As Integer, ByRef uKey As Long) As Integer
    Declare Function dbfRegister Lib "SLAM32.DLL" Alias "__TDB046" (ByVal szKey As String) As Integer
    Declare Function dbfRepair Lib "SLAM32.DLL" Alias "__TDB024" (ByVal szDatabase As String, ByVal szNewFile As String, ByVal nWriteText As Integer, ByVal pKeys As Integer, ByRef uSavedRecs As Long) As Integer
    Declare Function dbfReset Lib "SLAM32.DLL" Alias "__TDB040" (ByVal pFile As Integer, ByVal uTableSize As Integer) As Integer
    ''' <summary>
    ''' Takes no arguments and clears the library-wide state that dbfError reports.
    ''' </summary>
    Declare Sub dbfResetError Lib "SLAM32.DLL" Alias "__TDB001" ()
    ''' <summary>
    ''' The search result comes back through the ByRef uRet. hCallback and lParam follow the same
    ''' Integer convention as the enumerators.
    ''' </summary>
    Declare Function dbfSearch Lib "SLAM32.DLL" Alias "__TDB014" (ByVal pFile As Integer, ByVal uStartRec As Integer, ByVal hDataPtr As IntPtr, ByVal uSize As Integer, ByVal uPos As Integer, ByVal uLen As Integer, ByVal pKeys As Integer, ByVal RESERVED As Integer, ByVal hCallback As Integer, ByVal lParam As Integer, ByRef uRet As Long) As Integer
    ''' <summary>
    ''' uRetKey returns a key position, which dbfKeyToRecord can turn into a record number for the
    ''' same index name.
    ''' </summary>
    Declare Function dbfSeek Lib "SLAM32.DLL" Alias "__TDB013" (ByVal pFile As Integer, ByVal szName As String, ByVal hDataPtr As IntPtr, ByVal RESERVED As Integer, ByVal uStartKey As Integer, ByRef uRetKey As Long) As Integer
    Declare Function dbfSendMessage Lib "SLAM32.DLL" Alias "__TDB042" (ByVal pFile As Integer, ByVal nUser As Integer, ByVal szMessage As String) As Integer
    ''' <summary>
    ''' uSize is the byte count read from hDataPtr. sample1 passes Len of its string, which is 11
    ''' for "Record Data" and leaves out the terminating null that Marshal.StringToCoTaskMemAnsi
    ''' appends. The buffer is freed only after this call returns, and uRetRec reports the record
    ''' number written.
    ''' </summary>
    Declare Function dbfSetRecord Lib "SLAM32.DLL" Alias "__TDB026" (ByVal pFile As Integer, ByVal uRecord As Integer, ByVal hDataPtr As IntPtr, ByVal uSize As Integer, ByRef uRetRec As Long) As Integer
    ''' <summary>
    ''' Extends dbfSetRecord with nInsert, a key and an index name, and the DBF_COMPRESS_* choice in
    ''' nCompress with nRatio.
    ''' </summary>
    Declare Function dbfSetRecordEx Lib "SLAM32.DLL" Alias "__TDB025" (ByVal pFile As Integer, ByVal uRecord As Integer, ByVal hDataPtr As IntPtr, ByVal uSize As Integer, ByVal nInsert As Integer, ByVal szKey As String, ByVal nCompress As Integer, ByVal nRatio As Integer, ByVal szIndex As String, ByRef uRetRec As Long) As Integer
    Declare Function dbfSetUserData Lib "SLAM32.DLL" Alias "__TDB038" (ByVal pFile As Integer, ByVal hDataPtr As IntPtr, ByVal uSize As Integer) As Integer
    ''' <summary>
    ''' Time values travel as 64-bit Long tt values. dbfTimeNow and dbfTimeMake produce them, and
    ''' the other dbfTime functions take them ByVal and return results through ByRef arguments.
    ''' </summary>
    Declare Function dbfTimeAdd Lib "SLAM32.DLL" Alias "__TDB048" (ByVal ttTime As Long, ByVal uDays As Integer, ByVal uHours As Integer, ByVal uMinutes As Integer, ByVal uSeconds As Integer, ByRef ttNewTime As Long) As Integer
    Declare Function dbfTimeComponents Lib "SLAM32.DLL" Alias "__TDB049" (ByVal ttTime As Long, ByRef uYear As Long, ByRef uMonth As Long, ByRef uDay As Long, ByRef nDayOfWeek As Integer, ByRef uHour As Long, ByRef uMinute As Long, ByRef uSecond As Long, ByVal nComponents As Integer) As Integer
    Declare Function dbfTimeDiff Lib "SLAM32.DLL" Alias "__TDB051" (ByVal ttTime1 As Long, ByVal ttTime2 As Long, ByRef uDays As Long, ByRef uHours As Long, ByRef uMinutes As Long, ByRef uSeconds As Long, ByVal nComponents As Integer) As Integer
    Declare Function dbfTimeFormat Lib "SLAM32.DLL" Alias "__TDB041" (ByVal ttTime As Long, ByVal szTimeFmt As String, ByVal szDateFmt As String, ByRef szBuffer As String, ByVal nLocalTime As Integer, ByVal dwLocale As Integer) As Integer
    Declare Function dbfTimeMake Lib "SLAM32.DLL" Alias "__TDB050" (ByVal uYear As Integer, ByVal uMonth As Integer, ByVal uDay As Integer, ByVal uHour As Integer, ByVal uMinute As Integer, ByVal uSecond As Integer, ByVal nComponents As Integer, ByRef ttNewTime As Long) As Integer
    Declare Function dbfTimeNow Lib "SLAM32.DLL" Alias "__TDB047" (ByRef ttNewTime As Long, ByVal nLocalTime As Integer) As Integer
    Declare Function dbfTimeProperty Lib "SLAM32.DLL" Alias "__TDB052" (ByVal ttTime As Long, ByVal nProperty As Integer) As Integer
    Declare Function dbfTimer Lib "SLAM32.DLL" Alias "__TDB062" (ByVal pFile As Integer) As Integer
    Declare Function dbfUnlock Lib "SLAM32.DLL" Alias "__TDB019" (ByVal pFile As Integer, ByVal uRecord As Integer, ByVal nForce As Integer) As Integer
    Declare Function dbfUnlockRange Lib "SLAM32.DLL" Alias "__TDB020" (ByVal pFile As Integer, ByRef uArray As Long, ByVal uCount As Integer) As Integer
    Declare Function dbfUserClear Lib "SLAM32.DLL" Alias "__TDB032" (ByVal pFile As Integer, ByVal dwTimeOut As Integer) As Integer
    Declare Function dbfUserEdit Lib "SLAM32.DLL" Alias "__TDB054" (ByVal pFile As Integer, ByVal szName As String, ByVal szComputer As String) As Integer
    Declare Function dbfUserEnum Lib "SLAM32.DLL" Alias "__TDB034" (ByVal pFile As Integer, ByVal hCallback As Integer, ByVal lParam As Integer) As Integer
    Declare Function dbfUserIndex Lib "SLAM32.DLL" Alias "__TDB036" (ByVal pFile As Integer) As Integer
    ''' <summary>
    ''' TDBF_USER is marshaled by reference, so the caller's structure is filled in for user number
    ''' nUser and copied back on return.
    ''' </summary>
    Declare Function dbfUserInfo Lib "SLAM32.DLL" Alias "__TDB035" (ByVal pFile As Integer, ByVal nUser As Integer, ByRef tUser As TDBF_USER) As Integer
    Declare Function dbfUserValid Lib "SLAM32.DLL" Alias "__TDB061" (ByVal pFile As Integer, ByVal nUser As Integer) As Integer
    Declare Function dbfValueGet Lib "SLAM32.DLL" Alias "__TDB060" (ByVal pFile As Integer) As Integer
    Declare Function dbfValueSet Lib "SLAM32.DLL" Alias "__TDB059" (ByVal pFile As Integer, ByVal lParam As Integer) As Integer
    Declare Function dbfVersion Lib "SLAM32.DLL" Alias "__TDB063" (ByRef szVerInfo As String) As Integer

    ' Structure Definitions
    Structure TDBF_USER
        ''' <summary>
        ''' The structure has no StructLayout attribute, so it gets Visual Basic's default
        ''' sequential layout. With ANSI marshaling, each ByValTStr field is an inline character
        ''' array of SizeConst bytes, which puts szName at offset 0, szComputer at 128 and szAppEXE
        ''' at 256. VBFixedString affects only Visual Basic file I/O, not interop.
        ''' </summary>
        <VBFixedString(128), MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> Public szName As String
        <VBFixedString(128), MarshalAs(UnmanagedType.ByValTStr, sizeconst:=128)> Public szComputer As String
        <VBFixedString(MAX_PATH), MarshalAs(UnmanagedType.ByValTStr, sizeconst:=MAX_PATH)> Public szAppEXE As String
        ''' <summary>
        ''' szAppEXE ends at offset 516, so the 64-bit ttOpen is padded to the next 8-byte boundary
        ''' at 520, and ttAccess follows at 528.
        ''' </summary>
        Public ttOpen As Long
        Public ttAccess As Long
        ''' <summary>
        ''' dwTimeOut sits at offset 536. The total size rounds up to 544 so that the Long fields
        ''' stay 8-byte aligned.
        ''' </summary>
        Public dwTimeOut As Integer
    End Structure
End Module
End Namespace
