''' <summary>
''' Information about PC.
''' </summary>
Public Structure PCInfo
    ''' <summary>
    ''' Dim fields in a Structure are public; assigning a PCInfo copies it, and unset strings stay
    ''' Nothing.
    ''' </summary>
    Dim MacAddress As String            ' MACアドレス
    Dim CPUType As Integer              ' CPU種別
    Dim CPUName As String               ' CPU名
    Dim OSName As String                ' OS名
    Dim OSVer As String                 ' OS版
    Dim OSText As String                ' OSCSD
    ''' <summary>
    ''' Integer tops out at 2,147,483,647, so sizes must fit in this unit.
    ''' </summary>
    Dim MemorySize As Integer           ' メモリサイズ
    Dim FreeSpace As Integer            ' 物理HDD空き容量
    Dim SystemName As String            ' コンピュータ名
End Structure
