' Builds statistics for each number from a draw history. For each number from 1 to
' Constant.G_LOTO6_NUMBER, Prepare or Prepare2 scans history entries 1 to Count minus pStage and
' checks whether the number equals any of the five main numbers of each entry. The resulting
' counts go into a NumberInfo, which NumberInfos copies on Add and keeps in a VB Collection keyed
' by the number as a string. Prepare2 differs only in also filling LastHitCount. Both expect an
' empty collection, because a repeated key makes Collection.Add throw.
Imports System

''' <summary>
''' 数字単位に情報クラス
''' 
''' </summary>
''' <remarks></remarks>
''' <history>
''' 　作成　2008/09/28
''' </history>
Friend Class NumberInfo
    Implements IDisposable


    ''' <summary>
    ''' Number of scanned entries whose main numbers include MyNumber.
    ''' </summary>
    Private mvarHitCount As Int32
    ''' <summary>
    ''' Counts runs of consecutive hits that reach Constant.M_LOTO6_CHAINS and are then ended by a
    ''' miss; a run still open at the last scanned entry is not counted.
    ''' </summary>
    Private mvarChainCount As Int32
    ''' <summary>
    ''' True when the last scanned entry contained the number; also False when no entries were
    ''' scanned.
    ''' </summary>
    Private mvarisLastHit As Boolean
    Private mvarMyNumber As Short
    ''' <summary>
    ''' Consecutive misses at the end of the scanned range, because a hit resets the counter to
    ''' zero.
    ''' </summary>
    Private mvarNoHitCount As Int32

    ''' <summary>
    ''' 最新のヒットまでの回数
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/10/09
    ''' </history>
    Private mvarLastHitCount As Int32

    ''' <summary>
    ''' 連続で3回出続けられない回数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Property NoHitCount() As Int32
        Get
            Return mvarNoHitCount
        End Get
        Set(ByVal value As Int32)
            mvarNoHitCount = value
        End Set
    End Property

    ''' <summary>
    ''' 自分の数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/10/09
    ''' </history>
    Public Property MyNumber() As Short
        Get
            Return mvarMyNumber
        End Get
        Set(ByVal value As Short)
            mvarMyNumber = value
        End Set
    End Property


    ''' <summary>
    ''' 直前の抽選でヒットしたか
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/10/09
    ''' </history>
    Public Property isLastHit() As Boolean
        Get
            Return mvarisLastHit
        End Get
        Set(ByVal value As Boolean)
            mvarisLastHit = value
        End Set
    End Property


    ''' <summary>
    ''' 連続印字された最大の回数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Property ChainCount() As Int32
        Get
            Return mvarChainCount
        End Get
        Set(ByVal value As Int32)
            mvarChainCount = value
        End Set
    End Property

    ''' <summary>
    ''' 印字頻度
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Property HitCount() As Int32
        Get
            Return mvarHitCount
        End Get
        Set(ByVal value As Int32)
            mvarHitCount = value
        End Set
    End Property

    ''' <summary>
    ''' 最新ヒット数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/10/09
    ''' </history>
    Public Property LastHitCount() As Int32
        Get
            ' Only Prepare2 fills this, with the length of the trailing run of hits; after Prepare
            ' it stays 0.
            Return mvarLastHitCount
        End Get
        Set(ByVal value As Int32)
            mvarLastHitCount = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' 開放処理
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub


End Class

''' <summary>
''' コレクションクラス
''' 
''' </summary>
''' <remarks></remarks>
''' <history>
''' 　作成　2008/09/28
''' </history>
Friend Class NumberInfos
    Implements IDisposable
    Implements System.Collections.IEnumerable

    ''' <summary>
    ''' Holds the NumberInfo copies with 1-based positions; after one Prepare on an empty instance,
    ''' position n and key CStr(n) refer to the same number.
    ''' </summary>
    Private mCol As New Collection


    ''' <summary>
    ''' 開放処理
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/30
    ''' </history>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removing position 1 Count times empties the collection from the front; the loop bound is
        ' fixed when the loop starts, so the shrinking count does not cut it short.
        For x As Integer = 1 To mCol.Count
            mCol.Remove(1)
        Next
        ' After Dispose, every member that touches mCol raises NullReferenceException, so the
        ' instance cannot be reused.
        mCol = Nothing
    End Sub

    ''' <summary>
    ''' 準備処理
    ''' </summary>
    ''' <param name="pCHistoryInfos"></param>
    ''' <param name="pStage"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/29
    ''' </history>
    Public Sub Prepare(ByRef pCHistoryInfos As HistoryInfos, Optional ByVal pStage As Int32 = 0)

        Dim iRow As Int16
        Dim iCol As Int16
        Dim HitCount As Int32
        Dim ChainCount As Int32
        Dim CurrentChainCount As Int32
        Dim pCNumberInfo As NumberInfo = Nothing
        Dim NoHitCounter As Int32
        Dim bHit As Boolean

        Try
            ' １から31まで
            For iRow = 1 To Constant.G_LOTO6_NUMBER
                ' Counters restart for each number. The inner loop covers entries 1 to Count minus
                ' pStage, so pStage leaves out that many entries at the end of the index range,
                ' and a result below 1 scans nothing and leaves every count at 0.
                HitCount = 0
                ChainCount = 0
                CurrentChainCount = 0
                NoHitCounter = 0
                bHit = False

                ' 対象数だけ履歴を見て数える
                For iCol = 1 To pCHistoryInfos.Count - pStage
                    Select Case iRow
                        ' A Case with a list matches when iRow equals any of the five values, so a
                        ' number listed twice in one entry still counts once for that entry.
                        Case pCHistoryInfos(iCol).MainNum1, pCHistoryInfos(iCol).MainNum2, pCHistoryInfos(iCol).MainNum3, pCHistoryInfos(iCol).MainNum4, pCHistoryInfos(iCol).MainNum5
                            HitCount = HitCount + 1
                            CurrentChainCount = CurrentChainCount + 1
                            NoHitCounter = 0
                            bHit = True
                        Case Else
                            ' Example: if Constant.M_LOTO6_CHAINS were 2, the sequence hit, hit,
                            ' miss, hit, hit gives HitCount 4, ChainCount 1 (the final run is
                            ' never closed by a miss), NoHitCount 0 and isLastHit True.
                            If CurrentChainCount >= Constant.M_LOTO6_CHAINS Then
                                ChainCount = ChainCount + 1
                            End If
                            CurrentChainCount = 0
                            NoHitCounter = NoHitCounter + 1
                            bHit = False
                    End Select
                Next

                pCNumberInfo = New NumberInfo
                pCNumberInfo.ChainCount = ChainCount
                pCNumberInfo.HitCount = HitCount
                pCNumberInfo.NoHitCount = NoHitCounter
                pCNumberInfo.isLastHit = bHit
                pCNumberInfo.MyNumber = iRow

                ' Add stores a copy under the key CStr(iRow), so the local object is disposed and
                ' dropped right after.
                Me.Add(pCNumberInfo, CStr(iRow))
                pCNumberInfo.Dispose()
                pCNumberInfo = Nothing

            Next
        Catch ex As System.Exception
            ' Any failure, such as a duplicate key from a second Prepare call, shows the exception
            ' and ends the scan; numbers already added stay in the collection.
            Call GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        Finally
            ' This is non-Nothing only when the exception came between creating the NumberInfo and
            ' clearing the variable.
            If pCNumberInfo IsNot Nothing Then
                pCNumberInfo.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same scan as Prepare, plus CurrentHitCounter, which becomes LastHitCount.
    ''' </summary>
    Public Sub Prepare2(ByRef pCHistoryInfos As HistoryInfos, Optional ByVal pStage As Int32 = 0)

        Dim iRow As Int16
        Dim iCol As Int16
        Dim HitCount As Int32
        Dim ChainCount As Int32
        Dim CurrentChainCount As Int32
        Dim pCNumberInfo As NumberInfo = Nothing
        Dim NoHitCounter As Int32
        Dim bHit As Boolean
        Dim CurrentHitCounter As Int32

        Try
            ' １から31まで
            For iRow = 1 To Constant.G_LOTO6_NUMBER
                HitCount = 0
                ChainCount = 0
                CurrentChainCount = 0
                NoHitCounter = 0
                bHit = False
                CurrentHitCounter = 0

                ' 対象数だけ履歴を見て数える
                For iCol = 1 To pCHistoryInfos.Count - pStage
                    Select Case iRow
                        Case pCHistoryInfos(iCol).MainNum1, pCHistoryInfos(iCol).MainNum2, pCHistoryInfos(iCol).MainNum3, pCHistoryInfos(iCol).MainNum4, pCHistoryInfos(iCol).MainNum5
                            HitCount = HitCount + 1
                            CurrentChainCount = CurrentChainCount + 1
                            NoHitCounter = 0
                            bHit = True
                            ' CurrentHitCounter moves exactly like CurrentChainCount, so at the
                            ' end it is the length of the trailing run of hits, for example 2 for
                            ' hit, miss, hit, hit.
                            CurrentHitCounter = CurrentHitCounter + 1
                        Case Else
                            If CurrentChainCount >= Constant.M_LOTO6_CHAINS Then
                                ChainCount = ChainCount + 1
                            End If
                            CurrentChainCount = 0
                            NoHitCounter = NoHitCounter + 1
                            bHit = False
                            CurrentHitCounter = 0
                    End Select
                Next

                pCNumberInfo = New NumberInfo
                pCNumberInfo.ChainCount = ChainCount
                pCNumberInfo.HitCount = HitCount
                pCNumberInfo.NoHitCount = NoHitCounter
                pCNumberInfo.isLastHit = bHit
                pCNumberInfo.LastHitCount = CurrentHitCounter
                pCNumberInfo.MyNumber = iRow

                Me.Add(pCNumberInfo, CStr(iRow))
                pCNumberInfo.Dispose()
                pCNumberInfo = Nothing

            Next
        Catch ex As System.Exception
            Call GL.MsgUtils.MsgBoxUtils.ShowError(ex)
        Finally
            If pCNumberInfo IsNot Nothing Then
                pCNumberInfo.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' 設定処理
    ''' </summary>
    ''' <param name="pCNumberInfo"></param>
    ''' <param name="sKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Function Add(ByRef pCNumberInfo As NumberInfo, Optional ByRef sKey As String = "") As NumberInfo

        Dim objNewMember As NumberInfo
        ' Every field of the argument is copied into a new NumberInfo, so later changes to the
        ' caller's object do not reach the stored one.
        objNewMember = New NumberInfo

        objNewMember.HitCount = pCNumberInfo.HitCount
        objNewMember.ChainCount = pCNumberInfo.ChainCount
        objNewMember.isLastHit = pCNumberInfo.isLastHit
        objNewMember.MyNumber = pCNumberInfo.MyNumber
        objNewMember.NoHitCount = pCNumberInfo.NoHitCount
        objNewMember.LastHitCount = pCNumberInfo.LastHitCount

        ' An empty key adds the item without a key, so it can be reached only by position or
        ' enumeration; a key already present makes Collection.Add throw.
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If

        ' The return value is the stored instance itself; Dispose is empty, so the instance stays
        ' usable after this call.
        Add = objNewMember
        objNewMember.Dispose()
        objNewMember = Nothing
    End Function

    ''' <summary>
    ''' インデックスで取得
    ''' 
    ''' </summary>
    ''' <param name="vntIndexKey"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As NumberInfo
        Get
            ' An Integer argument selects by 1-based position and a String selects by key; a
            ' missing key or an out-of-range position throws.
            Item = mCol(vntIndexKey)
        End Get
    End Property


    ''' <summary>
    ''' 件数の取得
    ''' 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public ReadOnly Property Count() As Integer
        Get
            Count = mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements _
        System.Collections.IEnumerable.GetEnumerator
        ' Enumerates the stored NumberInfo objects in insertion order.
        GetEnumerator = mCol.GetEnumerator
    End Function


    ''' <summary>
    ''' 削除処理
    ''' </summary>
    ''' <param name="vntIndexKey"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/28
    ''' </history>
    Public Sub Remove(ByRef vntIndexKey As Object)
        ' Removing an item shifts later positions down, after which positions and CStr keys no
        ' longer match.
        mCol.Remove(vntIndexKey)
    End Sub


End Class
