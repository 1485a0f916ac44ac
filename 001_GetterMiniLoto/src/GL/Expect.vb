' Predicts sets of five numbers by iterating the logistic map x(n) = A·x(n-1)·(1 − x(n-1)), seeded
' from the main numbers of a past draw. DoExpect2 either tries one given parameter pair, or runs a
' fixed list and then a stepped search until five sets are accepted. Each try goes through
' DoExpectGrp2, which builds, checks and stores one set. Accepted sets pile up in FirstResults,
' five strings each, and that same list is used to reject repeats, so it carries across calls
' until Dispose clears it.
Namespace GL
	''' <summary>
	''' 予想クラス
	''' 予想方法：
	''' 　a：当選回数/無作為 = (1 - 当選回数)
	'''  b：a * (1 - a)
	''' </summary>
	''' <remarks></remarks>
	Friend Class Expect
		Implements IDisposable

		''' <summary>
		''' 解放
		''' </summary>
		''' <remarks></remarks>
		Public Sub Dispose() Implements IDisposable.Dispose
			' Count is read once when the loop starts, so removing index 1 that many times empties
			' the collection before the reference is dropped. After Dispose, both result
			' properties return Nothing.
			For idx As Integer = 1 To mColNumInfo.Count
				mColNumInfo.Remove(1)
			Next
			mColNumInfo = Nothing

			For idx As Integer = 1 To mColGroup.Count
				mColGroup.Remove(1)
			Next
			mColGroup = Nothing

			For idx As Integer = 1 To mColGroupChild1.Count
				mColGroupChild1.Remove(1)
			Next
			mColGroupChild1 = Nothing

			For idx As Integer = 1 To mColGroupChild2.Count
				mColGroupChild2.Remove(1)
			Next
			mColGroupChild2 = Nothing

			For idx As Integer = 1 To mColGroupChild3.Count
				mColGroupChild3.Remove(1)
			Next
			mColGroupChild3 = Nothing

			For idx As Integer = 1 To mColGroupChild4.Count
				mColGroupChild4.Remove(1)
			Next
			mColGroupChild4 = Nothing

			For idx As Integer = 1 To mColGroupChild5.Count
				mColGroupChild5.Remove(1)
			Next
			mColGroupChild5 = Nothing

			For idx As Integer = 1 To mvarFirstResults.Count
				mvarFirstResults.Remove(1)
			Next
			mvarFirstResults = Nothing

			For idx As Integer = 1 To mvarSecondResults.Count
				mvarSecondResults.Remove(1)
			Next
			mvarSecondResults = Nothing
		End Sub

		''' <summary>
		''' コンストラクタ
		''' </summary>
		''' <remarks></remarks>
		Public Sub New()
			' FirstResults must exist before DoExpectGrp2 runs, because that method reads its
			' Count when checking for repeats.
			mvarFirstResults = New Collection
			mvarSecondResults = New Collection
		End Sub

		Private mColNumInfo As NumberInfos = New NumberInfos

		''' <summary>
		''' 確率Ａを10000倍して利率Ｂを10000倍した 指定パーセントのグループを追加します
		''' </summary>
		''' <param name="pPercent">パーセント</param>
		''' <param name="pAdjust">確率Ａと利率Ｂを10000倍した値</param>
		''' <param name="pStage">抽選回数（初期値：予測したい回数）</param>
		''' <remarks></remarks>
		Public Sub DoExpect2(Optional ByVal pPercent As Integer = 0, _
		   Optional ByVal pAdjust As Double = 0, Optional ByVal pStage As Integer = 0)
			Try
				Dim pTerm As Integer
				Dim pAdjust2 As Double
				Dim idx2 As Integer

				' If either argument is left at zero, the search runs. Otherwise the given pair is
				' tried once and whether it was accepted is not returned.
				If (pPercent = 0 Or pAdjust = 0) Then
					pTerm = Integer.Parse(FrmMain.txtTerm.Text)
					idx2 = 1
					Dim accepted As Integer = 0
					' accepted counts only sets DoExpectGrp2 accepted; idx2 counts every attempt.
					Do While accepted < 5
						' Attempts 1 to 5 use fixed pairs, and case 5 sets only pAdjust2, so it
						' reuses pPercent 824 from case 4. From attempt 6 on, pAdjust2 drops by
						' 0.01 per attempt from 3.97 until the next step would fall below 3.8.
						' After that, pPercent rises by 1 per attempt instead.
						Select Case idx2
							Case 1
								pAdjust2 = 3.76
								pPercent = 189
								pTerm = 43
							Case 2
								pAdjust2 = 3.9
								pPercent = 78
								pTerm = 43
							Case 3
								pAdjust2 = 3.9
								pPercent = 545
								pTerm = 43
							Case 4
								pAdjust2 = 3.91
								pPercent = 824
								pTerm = 43
							Case 5
								pAdjust2 = 3.97
								pTerm = 43
							Case Else
								If pAdjust2 - 0.01 < 3.8 Then
									pPercent = pPercent + 1
								Else
									pAdjust2 = pAdjust2 - 0.01
								End If
								pTerm = 43
						End Select
						If DoExpectGrp2(pPercent, pAdjust2, pTerm, pStage) Then
							accepted = accepted + 1
						End If
						idx2 = idx2 + 1
					Loop
				Else
					' pTerm is omitted here, so DoExpectGrp2 reads the term from FrmMain.txtTerm.
					DoExpectGrp2(pPercent, pAdjust, , pStage)
				End If

			Catch ex As Exception
				Throw
			End Try
		End Sub

		Private mColGroup As Collection = New Collection
		Private mColGroupChild1 As Collection = New Collection
		Private mColGroupChild2 As Collection = New Collection
		Private mColGroupChild3 As Collection = New Collection
		Private mColGroupChild4 As Collection = New Collection
		Private mColGroupChild5 As Collection = New Collection

		''' <summary>
		''' 確率Ａを100倍して利率Ｂに掛けた パーセントのグループを追加します
		''' </summary>
		''' <param name="pPercent">パーセント</param>
		''' <param name="pAdjust">確率Ａを100倍して利率Ｂに掛けた</param>
		''' <param name="pStage">抽選回数（初期値：予測したい回数）</param>
		''' <remarks></remarks>
		Private Function DoExpectGrp2(ByVal pPercent As Integer, ByVal pAdjust As Double, Optional ByVal pTerm As Integer = 0, Optional ByVal pStage As Integer = 0) As Boolean
			' Returns True only when the candidate passes every check and has been appended to
			' FirstResults; numdata holds that candidate.
			Dim numdata() As Integer = New Integer(4) {}  '配列の大きさを指定 ０，１，２，３，４　：５個
			Dim historyinfos As HistoryInfos
			Dim historyinfo As HistoryInfo
			Dim ColTmpResults As Collection
			Dim x1 As Double
			Dim x2 As Double
			Dim x3 As Double
			Dim x4 As Double
			Dim x5 As Double
			Dim Result1 As Integer
			Dim Result2 As Integer
			Dim Result3 As Integer
			Dim Result4 As Integer
			Dim Result5 As Integer
			Dim bExist As Boolean

			Try
				ColTmpResults = New Collection

				'x(n) = A*x(n-1)(1-x(n-1))
				'保存率 = ロジスティック写像の極限 =  A*x(n-1)(1-x(n-1))(1-A*x(n-1)(1-x(n-1)))
				'※ x(0) は　A*n/ pPercent * (1.0 - A*n/ pPercent ) が取りやすい。

				bExist = True

				If pTerm = 0 Then
					'予測を立てる時の回数
					pTerm = Integer.Parse(FrmMain.txtTerm.Text)
				End If

				'基数となる当選結果を取得
				historyinfos = GL.DataUtils.XmlUtils.GetHistoryInfos()
				If pStage = 0 Then
					' An omitted stage means the latest draw held, as FrmMain passes it.
					pStage = historyinfos.Item(historyinfos.Count).Stage
				End If

				' Seeds from the entry pTerm positions before pStage. With pStage 500 and pTerm 43
				' this is item 457, and the loop below then iterates from that entry's Stage + 1
				' up to 500.
				historyinfo = historyinfos.Item(pStage - pTerm)

				'Nまでの X(0) を求める

				x1 = pAdjust * Math.Round(historyinfo.MainNum1 / pPercent, 9) * (1 - Math.Round(historyinfo.MainNum1 / pPercent, 9))
				x2 = pAdjust * Math.Round(historyinfo.MainNum2 / pPercent, 9) * (1 - Math.Round(historyinfo.MainNum2 / pPercent, 9))
				x3 = pAdjust * Math.Round(historyinfo.MainNum3 / pPercent, 9) * (1 - Math.Round(historyinfo.MainNum3 / pPercent, 9))
				x4 = pAdjust * Math.Round(historyinfo.MainNum4 / pPercent, 9) * (1 - Math.Round(historyinfo.MainNum4 / pPercent, 9))
				x5 = pAdjust * Math.Round(historyinfo.MainNum5 / pPercent, 9) * (1 - Math.Round(historyinfo.MainNum5 / pPercent, 9))

				'Nまでを求める
				For idx1 As Integer = historyinfo.Stage + 1 To pStage
					x1 = pAdjust * x1 * (1 - x1)
					x2 = pAdjust * x2 * (1 - x2)
					x3 = pAdjust * x3 * (1 - x3)
					x4 = pAdjust * x4 * (1 - x4)
					x5 = pAdjust * x5 * (1 - x5)
				Next

				'保存率を求める
				Result1 = pAdjust * Math.Round(x1 * (1 - x1), 9) * Constant.G_LOTO6_NUMBER
				Result2 = pAdjust * Math.Round(x2 * (1 - x2), 9) * Constant.G_LOTO6_NUMBER
				Result3 = pAdjust * Math.Round(x3 * (1 - x3), 9) * Constant.G_LOTO6_NUMBER
				Result4 = pAdjust * Math.Round(x4 * (1 - x4), 9) * Constant.G_LOTO6_NUMBER
				Result5 = pAdjust * Math.Round(x5 * (1 - x5), 9) * Constant.G_LOTO6_NUMBER

				' Values below 1, including negative ones, become 1, and the next block caps
				' values at G_LOTO6_NUMBER, so every result lands in 1 to G_LOTO6_NUMBER.
				Result1 = IIf(Result1 < 1, 1, Result1)
				Result2 = IIf(Result2 < 1, 1, Result2)
				Result3 = IIf(Result3 < 1, 1, Result3)
				Result4 = IIf(Result4 < 1, 1, Result4)
				Result5 = IIf(Result5 < 1, 1, Result5)

				Result1 = IIf(Result1 > Constant.G_LOTO6_NUMBER, Constant.G_LOTO6_NUMBER, Result1)
				Result2 = IIf(Result2 > Constant.G_LOTO6_NUMBER, Constant.G_LOTO6_NUMBER, Result2)
				Result3 = IIf(Result3 > Constant.G_LOTO6_NUMBER, Constant.G_LOTO6_NUMBER, Result3)
				Result4 = IIf(Result4 > Constant.G_LOTO6_NUMBER, Constant.G_LOTO6_NUMBER, Result4)
				Result5 = IIf(Result5 > Constant.G_LOTO6_NUMBER, Constant.G_LOTO6_NUMBER, Result5)

				ColTmpResults.Add(Result1)
				ColTmpResults.Add(Result2)
				ColTmpResults.Add(Result3)
				ColTmpResults.Add(Result4)
				ColTmpResults.Add(Result5)
				''最初の取得
				For i As Integer = 1 To ColTmpResults.Count Step 5
					numdata(0) = ColTmpResults.Item(i)
					numdata(1) = ColTmpResults.Item(i + 1)
					numdata(2) = ColTmpResults.Item(i + 2)
					numdata(3) = ColTmpResults.Item(i + 3)
					numdata(4) = ColTmpResults.Item(i + 4)

					' Sorting gives each set a fixed order, so the repeat check against
					' FirstResults can compare position by position.
					Array.Sort(numdata)
					'配列に重複がある場合は終了
					For item As Integer = 0 To numdata.GetUpperBound(0)

						For sub_item As Integer = 0 To numdata.GetUpperBound(0)
							If item <> sub_item Then    '自分以外で一致がある場合、終了
								If numdata(item) = numdata(sub_item) Then
									' Two results clamped to the same bound, such as both becoming
									' 1, also count as a duplicate here.
									bExist = False
									GoTo Exit_Sub
								End If
							End If
						Next
					Next

					'現在のリストに重複があればFalseにする
					If Me.mvarFirstResults.Count > 0 Then
						For i2 As Integer = 1 To Me.mvarFirstResults.Count Step 5
							' FirstResults is flat, with five entries per accepted set, so i2
							' steps by 5 to the start of each stored set; the stored strings are
							' converted for the comparison.
							If (numdata(0) = Me.mvarFirstResults.Item(i2)) And _
							 (numdata(1) = Me.mvarFirstResults.Item(i2 + 1)) And _
							 (numdata(2) = Me.mvarFirstResults.Item(i2 + 2)) And _
							 (numdata(3) = Me.mvarFirstResults.Item(i2 + 3)) And _
							 (numdata(4) = Me.mvarFirstResults.Item(i2 + 4)) Then
								bExist = False
								GoTo Exit_Sub
							End If
						Next
					End If
					Dim cnt As Integer = 0
					' For each past draw, cnt counts how many of the five candidates appear among
					' its main or bonus numbers. A count of five means the whole set already came
					' up in that draw, so the set is rejected.
					For j As Integer = 1 To historyinfos.Count
						cnt = 0
						For k As Integer = 0 To numdata.GetUpperBound(0)
							If numdata(k) = historyinfos.Item(j).MainNum1 Or _
							 numdata(k) = historyinfos.Item(j).MainNum2 Or _
							 numdata(k) = historyinfos.Item(j).MainNum3 Or _
							 numdata(k) = historyinfos.Item(j).MainNum4 Or _
							 numdata(k) = historyinfos.Item(j).MainNum5 Or _
							 numdata(k) = historyinfos.Item(j).BonusNum Then

								cnt += 1
							End If
						Next

						If cnt >= 5 Then
							bExist = False
							GoTo Exit_Sub
						End If

					Next

					'現在のリストに追加
					For i3 As Integer = 0 To numdata.GetUpperBound(0)
						' Only a set that passed every check is stored, as strings, and storing it
						' is what marks it accepted.
						mvarFirstResults.Add(CStr(numdata(i3)))
					Next

				Next

			Catch ex As Exception
				Throw

			End Try
' Every rejection jumps here with bExist False; reaching the end normally leaves it True.
Exit_Sub:
			Return bExist
		End Function

		Private mvarSecondResults As Collection

		Public Property SecondResults() As Collection
			Get
				SecondResults = mvarSecondResults
			End Get
			Set(ByVal Value As Collection)
				mvarSecondResults = Value
			End Set
		End Property

		Private mvarFirstResults As Collection

		''' <summary>
		''' Flat list of accepted sets in acceptance order, each stored as five sorted numbers in
		''' string form.
		''' </summary>
		Public Property FirstResults() As Collection
			Get
				FirstResults = mvarFirstResults
			End Get
			Set(ByVal Value As Collection)
				mvarFirstResults = Value
			End Set
		End Property

		''' <summary>
		''' 番号情報をセットする
		''' </summary>
		''' <param name="pCNumberInfos"></param>
		''' <remarks></remarks>
		Public Sub AddNumberInfo(ByRef pCNumberInfos As NumberInfos)
			Try
				' Replaces the held NumberInfos reference without clearing the old one first.
				mColNumInfo = pCNumberInfos
			Catch ex As System.Exception
				Throw
			End Try
		End Sub


	End Class
End Namespace
