Namespace GL.DataUtils
''' <summary>
''' 当選番号情報クラス（1回分の抽選結果）
''' </summary>
Public Class HistoryInfo
    Implements IDisposable

    ''' <summary>
    ''' Stage is also the key that HistoryInfos files a copy under, as text, when the copy is added;
    ''' changing Stage afterwards does not change that key.
    ''' </summary>
    Private mvarStage As Int32
    Private mvarLotteryDay As String = ""
    ''' <summary>
    ''' The five main numbers stay in the order they were set, and nothing in this class sorts them;
    ''' FrmSimulate counts hits against these five only, never against BonusNum.
    ''' </summary>
    Private mvarMainNum1 As Short
    Private mvarMainNum2 As Short
    Private mvarMainNum3 As Short
    Private mvarMainNum4 As Short
    Private mvarMainNum5 As Short
    Private mvarBonusNum As Short

    ''' <summary>回別</summary>
    Public Property Stage() As Int32
        Get
            Return mvarStage
        End Get
        Set(ByVal value As Int32)
            mvarStage = value
        End Set
    End Property

    ''' <summary>抽選日（yyyy/MM/dd）</summary>
    Public Property LotteryDay() As String
        Get
            Return mvarLotteryDay
        End Get
        Set(ByVal value As String)
            mvarLotteryDay = value
        End Set
    End Property

    ''' <summary>本数字1</summary>
    Public Property MainNum1() As Short
        Get
            Return mvarMainNum1
        End Get
        Set(ByVal value As Short)
            mvarMainNum1 = value
        End Set
    End Property

    ''' <summary>本数字2</summary>
    Public Property MainNum2() As Short
        Get
            Return mvarMainNum2
        End Get
        Set(ByVal value As Short)
            mvarMainNum2 = value
        End Set
    End Property

    ''' <summary>本数字3</summary>
    Public Property MainNum3() As Short
        Get
            Return mvarMainNum3
        End Get
        Set(ByVal value As Short)
            mvarMainNum3 = value
        End Set
    End Property

    ''' <summary>本数字4</summary>
    Public Property MainNum4() As Short
        Get
            Return mvarMainNum4
        End Get
        Set(ByVal value As Short)
            mvarMainNum4 = value
        End Set
    End Property

    ''' <summary>本数字5</summary>
    Public Property MainNum5() As Short
        Get
            Return mvarMainNum5
        End Get
        Set(ByVal value As Short)
            mvarMainNum5 = value
        End Set
    End Property

    ''' <summary>ボーナス数字</summary>
    Public Property BonusNum() As Short
        Get
            Return mvarBonusNum
        End Get
        Set(ByVal value As Short)
            mvarBonusNum = value
        End Set
    End Property

    ''' <summary>
    ''' 開放処理
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

End Class

''' <summary>
''' 当選番号のコレクションクラス
''' Positions start at 1 in stored order; each entry is also keyed by its stage as text.
''' XmlSerializer reads and writes it through GetEnumerator and Add.
''' </summary>
Public Class HistoryInfos
    Implements IDisposable
    Implements IEnumerable(Of HistoryInfo)

    ''' <summary>
    ''' A VB Collection holds the draws, so positions start at 1 and follow insertion order, not
    ''' stage order; a duplicate or missing key raises ArgumentException.
    ''' </summary>
    Private mCol As New Collection

    ''' <summary>
    ''' 開放処理
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The upper bound is read once, and each pass removes whatever is now first; with 3
        ' entries, three Remove(1) calls empty the collection.
        For x As Integer = 1 To mCol.Count
            mCol.Remove(1)
        Next
        ' After Dispose, any later Add, Count or Item call on this instance dereferences Nothing
        ' and throws.
        mCol = Nothing
    End Sub

    ''' <summary>
    ''' 設定処理：写しを回別をキーにして追加します。同じ回別があれば Collection.Add が例外を投げます。
    ''' </summary>
    Public Function Add(ByVal pHistoryInfo As HistoryInfo) As HistoryInfo
        ' A new object is filled and stored, so the caller's instance never enters the collection;
        ' the return value is the stored copy.
        Dim objNewMember As New HistoryInfo

        objNewMember.Stage = pHistoryInfo.Stage
        objNewMember.LotteryDay = pHistoryInfo.LotteryDay
        objNewMember.MainNum1 = pHistoryInfo.MainNum1
        objNewMember.MainNum2 = pHistoryInfo.MainNum2
        objNewMember.MainNum3 = pHistoryInfo.MainNum3
        objNewMember.MainNum4 = pHistoryInfo.MainNum4
        objNewMember.MainNum5 = pHistoryInfo.MainNum5
        objNewMember.BonusNum = pHistoryInfo.BonusNum

        ' A draw with stage 12 is keyed "12". Adding a stage that is already held throws, even
        ' when the argument is itself an entry of this collection.
        mCol.Add(objNewMember, CStr(objNewMember.Stage))
        Return objNewMember
    End Function

    ''' <summary>
    ''' インデックスで取得：Integer は1から始まる位置、String は回別のキー
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As HistoryInfo
        Get
            ' Passing 3 gives the third entry added, while passing "3" gives stage 3. These agree
            ' only when stages were added as 1, 2, 3 and so on.
            Item = mCol(vntIndexKey)
        End Get
    End Property

    ''' <summary>
    ''' 件数の取得
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            ' FrmSimulate reads the last position as the newest stage, so callers must add draws
            ' in ascending stage order.
            Count = mCol.Count
        End Get
    End Property

    ''' <summary>
    ''' XmlSerializer writes the entries in this insertion order and rebuilds them through Add, so a
    ''' saved file loads back with the same order and keys.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of HistoryInfo) Implements IEnumerable(Of HistoryInfo).GetEnumerator
        Return mCol.Cast(Of HistoryInfo)().GetEnumerator()
    End Function

    ''' <summary>
    ''' This non-generic form is the one IEnumerable(Of T) inherits, and it yields the same entries
    ''' in the same order.
    ''' </summary>
    Private Function GetEnumeratorOfObjects() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mCol.GetEnumerator()
    End Function

End Class
End Namespace
