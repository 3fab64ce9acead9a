' Drives a view that lists candidate codes and saves the chosen ones against the record keyed by
' ysCode. The constructor registers itself with the view, which then calls back in: ViewData loads
' one of four lists, HySubInsert passes sub-codes to the view, and SendHyulToHys stores the view's
' selection as HyhModel rows.
Imports pelnodexModCommon

Namespace Controller

    Public Class HyulAddController
        Private ReadOnly view As IHyulAdd
        Private ReadOnly ysCode As String

        Friend Property HyCodes As String
        Friend Property HyAdded As Boolean

        Sub New(view As IHyulAdd, ysCode As String)
            Me.view = view
            Me.ysCode = ysCode
            ' Gives the view its controller reference so it can call back into this instance.
            view.SetController(Me)
        End Sub

        Sub ViewData(kind As HyAddViewKind)
            Dim hys As List(Of HhyModel) = Nothing
            Select Case kind
                Case HyAddViewKind.해당코드
                    hys = HyRepository.GetHyList(ysCode)
                Case HyAddViewKind.복합
                    hys = HyRepository.GetHyList(1)
                Case HyAddViewKind.단일
                    hys = HyRepository.GetHyList(0)
                Case HyAddViewKind.분류별
                    hys = HyRepository.GetHyList(0)

                    ' 분류별 starts from the 단일 list, drops rows with an empty group, and orders by
                    ' group then code, e.g. B-2, A-5, A-3 become A-3, A-5, B-2.
                    hys = hys.FindAll(Function(x) x.group <> "").OrderBy(Function(x) x.group).ThenBy(Function(x) x.code).ToList
            End Select
            view.ViewData(hys, kind)
        End Sub

        Private ReadOnly Property IsSugaCode As Boolean
            Get
                ' Re-queried on every read, with single quotes in ysCode doubled inside the SQL
                ' text; true only when ys_yakgu is exactly "1".
                Dim ys = YsData.GetModel("ys_yakgu", $"AND ys_code = '{Replace(ysCode, "'", "''")}'", True)
                Return ys.yakgu = "1"
            End Get
        End Property

        Friend Sub HySubInsert(hyCode As String)
            Dim hysks = HyskData.GetList("hy_skcode, hy_index", $"AND hy_code = '{Replace(hyCode, "'", "''")}' AND hy_index = '1' ORDER BY hy_index DESC, hy_seq, hy_skcode")

            If hysks.Count = 0 Then Exit Sub
            For Each hysk In hysks
                Dim hyname As String = If(hysk.index = "1", frmHyulList.hyNameSeek(hysk.skcode), Nothing)
                view.HyInsert(hysk.skcode, hyname)
            Next
        End Sub

        Friend Sub SendHyulToHys()
            Dim selHhys = view.GetSelectedHhys.ToList
            If selHhys.Count = 0 Then Exit Sub
            Dim hypys = HyhRepository.GetHyulHhysByCode(ysCode)
            ' Numbering continues after the highest stored seq, or starts at 0; e.g. stored 0, 1,
            ' 4 gives 5, and two new rows get 5 and 6.
            Dim seq = If(hypys.Count <> 0, hypys.Max(Function(x) x.seq) + 1, 0)
            If hypys.Count > 0 Then
                Dim hycodes = hypys.Select(Function(x) x.hcode)
                ' Drops codes already stored for this record, compared case-insensitively, so
                ' repeated sends add no duplicates.
                selHhys = selHhys.FindAll(Function(x) Not hycodes.Contains(x.code, StringComparer.OrdinalIgnoreCase))
            End If

            If selHhys.Count <= 0 Then Exit Sub
            If view.ShowYesNoMessage($"`{String.Join(", ", selHhys.Select(Function(x) $"{x.code}-{x.myung}"))}`을 약수가 추가하시겠습니까?") = DialogResult.No Then Exit Sub
            Dim jk = HJkRepository.GetLatestModel(ysCode)
            For Each selHhy In selHhys
                HyhRepository.Save(New HyhModel With {.code = ysCode, .gubun = "A", .hcode = selHhy.code, .ycode = jk.ycode, .seq = seq, .kormyung = jk.kormyung, .hmyung = selHhy.myung})
                seq += 1
            Next

        End Sub

        Friend Sub ShowCodeContextMenu()
            ' The menu appears only when IsSugaCode holds.
            If (IsSugaCode = False) Then
                Return
            End If
            view.ShowCodeContextMenu()
        End Sub

    End Class

End Namespace
