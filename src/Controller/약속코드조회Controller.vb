' Loads code entries of one gubun into a picker form and returns the chosen entry through a
' caller-supplied delegate. SetView attaches the form after construction, and SetSoList must run
' before ViewData.
Imports pelnodexModCommon

Namespace Controller
    Public Class 약속코드조회Controller
        Private view As Frm약속코드조회
        Private soList As New List(Of SoModel)
        Private ReadOnly soGubun As String
        Private ReadOnly callback As [Delegate]
        Private ReadOnly hanbang As Boolean

        Sub New(soGubun As String, callback As [Delegate], hanbang As Boolean)
            Me.soGubun = soGubun
            Me.callback = callback
            Me.hanbang = hanbang
        End Sub

        Sub SetView(view As Frm약속코드조회)
            Me.view = view
        End Sub

        Function SetSoList() As Boolean
            soList = SoData.GetList($"so_code, so_name, so_myung", $" 
                       AND so_gubun = '{Replace(soGubun, "'", "''")}'
                       AND so_etc1 {If(hanbang, "=", "<>")} 'Y'
                       ORDER BY so_code")
            Return soList.Count > 0
        End Function

        Sub ViewData()
            ' Stamps soGubun onto each model in place, since the query selects no gubun column.
            soList = soList.Select(Function(x)
                                       x.gubun = soGubun
                                       Return x
                                   End Function).ToList
            view.ViewData(soList)
        End Sub
        Sub Event_SpreadSearch(e As FarPoint.Win.Spread.CellClickEventArgs)
            If e.ColumnHeader AndAlso e.Button = MouseButtons.Right Then
                modCommon.SprSearchShow(view.spr, 0, e.Column, 0)
            End If
        End Sub

        Sub CallbackModel(so As SoModel)
            ' Late-bound call: the delegate must accept one SoModel argument, or DynamicInvoke
            ' throws before the form closes.
            callback.DynamicInvoke(so)
            view.Close()
        End Sub
    End Class
End Namespace
