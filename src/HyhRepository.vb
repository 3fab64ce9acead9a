' Reads and writes hyh rows for a code. The reader returns every row with gubun 'A' as a list of
' HyhModel objects, and Save inserts one model as a new row. Both build their SQL text inline,
' passing string values through SqlStr. Both run against the shared myCon connection and
' WSREC.DBDir.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports ConvenientLib.Common.Sqls
Imports MySql.Data.MySqlClient

Public Class HyhRepository

    Public Shared Function GetHyulHhysByCode(ysCode As String) As List(Of HyhModel)
        Dim sQry As String

        sQry = $"
SELECT yh_hcode, yh_seq FROM hyh
WHERE yh_code = '{SqlStr(ysCode, 0)}'
AND yh_gubun = 'A' "

        Using reader As MySqlDataReader = MyReader(myCon, sQry, WSREC.DBDir)
            Dim list = New List(Of HyhModel)

            While reader.Read()
                Dim model = New HyhModel

                DataReaderEx.SetFieldsFromStruct(model, reader)

                list.Add(model)
            End While

            Return list
        End Using
    End Function

    Friend Shared Sub Save(hyh As HyhModel)
        Dim sQry As String

        sQry = $"
INSERT INTO hyh(
  yh_code, yh_gubun, yh_hcode, yh_ycode, yh_seq, 
  yh_kormyung, yh_hmyung
) VALUES (
  '{SqlStr(hyh.code, 0)}', '{SqlStr(hyh.gubun, 0)}', '{SqlStr(hyh.hcode, 0)}', '{SqlStr(hyh.ycode, 0)}', {hyh.seq}, 
  '{SqlStr(hyh.kormyung, 0)}', '{SqlStr(hyh.hmyung, 0)}'
)"

        My_EXECUTE(myCon, sQry, WSREC.DBDir)
    End Sub
End Class
