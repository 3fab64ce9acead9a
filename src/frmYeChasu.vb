' Lets the user pick one entry from a list built from two lookups, and returns its code in
' ybChasu. Load takes the first two characters of Tag, finds the kt row whose kt_code is "13" plus
' those characters, and shows its kt_myung. It then fills the combo from irpckind rows matching
' that row's kt_kita, ordered by vcntime. Choosing an item stores the code and closes the form;
' ybChasu stays "" if the form closes without a choice.
Imports DevComponents.DotNetBar
Imports pelnodexModCommon.modCommon

Public Class frmYeChasu
    Friend ybChasu As String = ""

    ''' <summary>
    ''' Stays False until the combo is filled, so selection events fired earlier neither set ybChasu
    ''' nor close the form.
    ''' </summary>
    Dim FormLoadchk As Boolean = False

    Private Sub frmYeChasu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rcd As DataTable, sqlstmt As String
        Dim kita As String, irpc As String
        If Trim(Me.Tag) = "" Then Exit Sub

        ' For example, Tag "AB12" gives irpc "AB" and kt_code '13AB'; backslashes and quotes are
        ' doubled before being placed in the SQL.
        irpc = Microsoft.VisualBasic.Left(Trim(Me.Tag), 2)
        sqlstmt = " SELECT * FROM kt WHERE kt_code = '13" & Replace(Replace(irpc, "\", "\\"), "'", "''") & "' "
        rcd = My_SELECT(myCon, sqlstmt, WSREC.DBDir)
        If rcd.Rows.Count = 0 Then
            ' ybChasu stays "" when nothing matches. Closed once the dialog runs: a close inside Load
            ' would dispose the form (FormClosed) before ShowDialog starts its loop.
            rcd = Nothing : BeginInvoke(New MethodInvoker(AddressOf Close)) : Exit Sub
        End If

        Me.lblMyung.Text = rcd.Rows(0)!kt_myung & ""
        kita = Trim(rcd.Rows(0)!kt_kita & "")
        rcd = Nothing

        sqlstmt = " SELECT vcntime, vcntmename FROM irpckind WHERE vcncode = '" & Replace(Replace(kita, "\", "\\"), "'", "''") & "' "
        sqlstmt &= " ORDER BY vcntime "
        rcd = My_SELECT(myCon, sqlstmt, WSREC.DBDir)
        If rcd.Rows.Count = 0 Then
            rcd = Nothing : BeginInvoke(New MethodInvoker(AddressOf Close)) : Exit Sub
        End If

        For Each rRow As Data.DataRow In rcd.Rows
            Me.cmbChasu.Items.Add(Trim(rRow!vcntime & "") & " " & Trim(rRow!vcntmename & ""))
        Next

        rcd = Nothing
        FormLoadchk = True
    End Sub

    Private Sub frmYeChasu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub cmbChasu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChasu.SelectedIndexChanged
        If FormLoadchk Then

            ' Items read "vcntime vcntmename", so "03 Name" yields "03".
            ybChasu = Microsoft.VisualBasic.Left(Me.cmbChasu.SelectedItem.ToString, 2)

            Me.Close()
        End If
    End Sub
End Class
