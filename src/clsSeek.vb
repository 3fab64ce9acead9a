' Opens the program's lookup and picker dialogs and returns what the user picks. Most methods
' follow the same steps: make sure the backing table exists through modCommon.TableCreate or
' TableExist on the shared myCon connection and the WSREC.DBDir database, fill a form or a
' controller/view pair, show it modally, copy the chosen values into ByRef parameters, then
' dispose the form. A second group opens drug-information windows. These reuse a window already
' listed in Application.OpenForms, and WSREC.Setup111 chooses which window type is used.
' GetDataTable_Sk and ItRead work together: ItRead finds a patient's admission and coverage dates,
' and GetDataTable_Sk uses that period to build a UNION ALL query over the monthly js tables.
Imports pelnodexVarSetup.clsVarSetup
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon
Imports Microsoft.Win32
Imports System.Text
Imports pelnodexModCommon.BaseListData
Imports WebDriver.webDriver
Imports torneNor.Controller

Public Class clsSeek

    ''' <summary>
    ''' Opens the address lookup dialog and copies the chosen address into the ByRef outputs. Ptcode
    ''' is both an input and an output: its trimmed value becomes the initial search text, and
    ''' afterwards it receives the selected postal code. The function returns True whether or not
    ''' anything was chosen, so callers have to check the outputs themselves.
    ''' </summary>
    Public Function PTSearch(Wsurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef Ptcode As String,
                         Optional ByRef PtGubun As String = "", Optional ByRef RNum As String = "", Optional ByRef RJuso As String = "", Optional ByRef Rbunji As String = "", Optional ByRef RGubun As String = "", Optional ByRef RYakching As String = "", Optional ByRef Rdong As String = "") As Boolean

        modCommon.TableCreate(myCon, "", WSREC.DBDir, "pt")
        ' Pt starts as an empty model and is replaced only through the controller callback. If the
        ' dialog closes without a choice, the ByRef outputs receive this empty model's field
        ' values.
        Dim Pt As New AddressModel

        Dim repo As IAddressRepository = New AddressRepository
        Dim view As New frm우편번호조회 With {
            .StartPosition = FormStartPosition.CenterParent
        }
        ' 주소 검색 조건을 설정하고, 검색 결과를 담을 변수를 만듭니다.
        Dim searchSetting As New AddressSettingDTO With {
            .PtGubun = PtGubun,
            .SearchText = Ptcode?.Trim()
        }
        ' The controller gets the view, repository, settings and callback before ShowDialog, so
        ' whatever it attaches to the view is in place while the modal dialog runs.
        Dim controller As New AddressSearchController(view, repo, searchSetting, Sub(addr) Pt = addr)
        view.ShowDialog()
        view.Dispose()

        ' 선택된 주소를 가져옵니다.
        RGubun = Pt.Gubun
        ' Ptcode is overwritten even when the user cancels, so the caller's original search text
        ' is not kept.
        Ptcode = Pt.Post
        RJuso = Pt.Myung
        RYakching = Pt.YakChing
        Rbunji = Pt.Bunji
        Rdong = Pt.Dong
        RNum = Pt.Seq

        ' No code path returns False.
        Return True

    End Function
    ''' <summary>
    ''' 환자 정보를 선택할 수 있는 팝업을 보여주고, 선택된 환자 정보를 반환합니다.
    ''' </summary>
    ''' <param name="value">
    ''' <para>비워두거나 "name:" 문자열이 포함된 경우 이름으로 검색</para>
    ''' <para>"이름:" 문자열이 없을 경우 차트번호로 검색</para>
    ''' </param>
    ''' <returns>선택된 환자 정보</returns>
    Public Function PatientSearch(value As String) As PatientSearchValue
        ' selected stays Nothing unless the controller sets SelectedValue while the dialog is
        ' open.
        Dim selected As PatientSearchValue
        Using view As New Frm환자조회
            Dim controller As New PatientSearchController(view)
            controller.LoadData(value)
            view.ShowDialog()

            ' SelectedValue is read inside the Using block, before the view is disposed.
            selected = controller.SelectedValue
        End Using

        Return selected
    End Function

    <Obsolete("더 이상 이 메소드를 사용하지마세요 (PatientSearch) 사용")>
    Public Sub InjukSearch(wSurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef sCode As String, Optional subCode As String = "", Optional point As Point = Nothing)
        Dim InjukF As New frm인적사항조회

        ' When there is no usable shared connection, the passed Connection is adopted and
        ' WSREC.DBDir is reloaded from client setup before the search. This keeps later table
        ' access in PatientSearch on a working connection.
        If myCon Is Nothing OrElse myCon.State = ConnectionState.Closed Then
            myCon = Connection
            WSREC.DBDir = clientSetupRead("0002", "04")
        End If

        Dim result = PatientSearch(sCode)
        ' The null-conditional reads give Nothing when no patient was chosen. String concatenation
        ' treats Nothing as empty, so sCode then becomes an empty string. Otherwise chart, type
        ' and name are joined with no separator.
        sCode = result?.Chart + result?.Yuhyung + result?.SuName

    End Sub

    <Obsolete("더 이상 이 메소드를 사용하지마세요 (PatientSearch) 사용")>
    Public Sub InjukSearch2(wSurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef sCode As String, Optional subCode As String = "", Optional Location As Point = Nothing)
        Dim InjukF As New frm인적사항조회

        ' If FormActing reports that frm인적사항조회 is active, sCode is returned unchanged and no new
        ' search opens.
        If FormActing("frm인적사항조회") Then
            Exit Sub
        End If

        Dim result = PatientSearch(sCode)
        sCode = result?.Chart + result?.Yuhyung + result?.SuName
    End Sub

    ''' <summary>
    ''' Opens the diagnosis-code dialog. Code is the search key going in and the chosen code coming
    ''' out; Myung receives the Korean name. MultiSelect is passed to the form constructor.
    ''' </summary>
    Public Sub SkSearch(Wsurec As SuRec, Connection As MySqlConnection, YHgubun As String, ByRef Code As String, ByRef Myung As String, Optional Gubun As String = "", Optional rYmd As String = "", Optional tengSang As Boolean = False, Optional MultiSelect As Boolean = False)

        Dim SkF As New frm상병기호조회(MultiSelect)

        modCommon.TableCreate(myCon, "", WSREC.DBDir, "sk")

        With SkF
            .StartPosition = FormStartPosition.CenterParent
            ' Only "Y" and "H" (in any case) set the table. Any other YHgubun leaves sk_or_hsk at
            ' the form's own value.
            If UCase(YHgubun) = "Y" Then
                .sk_or_hsk = "sk"
            ElseIf UCase(YHgubun) = "H" Then
                .sk_or_hsk = "hsk"
            End If

            .P_sk.Ymd = Trim(rYmd)
            ' A blank reference date falls back to today in yyyyMMdd form, so the form always has
            ' a date to look codes up by.
            If Trim(.P_sk.Ymd) = "" Then .P_sk.Ymd = Format(Date.Now, "yyyyMMdd")
            .P_sk.engSang = tengSang

            If Trim(Gubun) = "" Then Gubun = "코드"
            .lblGubun.Text = Gubun
            ' The dialog opens only when SkRead finds data. Code and Myung are still overwritten
            ' from P_sk when it does not, so the caller gets whatever P_sk holds.
            If .SkRead(Gubun, Code, 0) = True Then .ShowDialog()
            Code = .P_sk.Code
            Myung = .P_sk.korMyung
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Opens the drug-price lookup. YHgubun "Y" works on the ys/yj/jk/kt table set, and every other
    ''' value (not only "H") uses the h-prefixed set. ReturnCode receives the form's RECODE.
    ''' </summary>
    Public Sub YsSearch(Wsurec As SuRec, Connection As MySqlConnection, Gubun As String, Code As String, ByRef ReturnCode As String, Optional YHgubun As String = "Y", Optional nonMessage As Boolean = False)

        Dim YSF As New frm약수가조회
        YSF.StartPosition = FormStartPosition.CenterParent

        ' The three tables are created before the form is configured, so YsRead can query them.
        If UCase(YHgubun) = "Y" Then
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "ys")   '약수가 Table 생성
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "jk")   '약식조 Table 생성
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "jy")   '약320 Table 생성

            YSF.ys_hys = "ys"
            YSF.yj_hyj = "yj"
            YSF.jk_hjk = "jk"
            YSF.kt_hkt = "kt"
            YSF.Text = "약수가조회"
        Else
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "hys")   '한방약수가 Table 생성
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "hjk")   '한방약식조 Table 생성
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "hjy")   '한방약320 Table 생성

            YSF.ys_hys = "hys"
            YSF.yj_hyj = "hyj"
            YSF.jk_hjk = "hjk"
            YSF.kt_hkt = "hkt"
            YSF.Text = "한방약수가조회"
        End If

        YSF.Gubun = Gubun

        ' In the "약가구분" mode, Code is a price category rather than a drug code. The initial data
        ' read is switched off and the code box is cleared.
        If Gubun = "약가구분" Then
            YSF.YakGu = Code   '약가구분  --> W200
            YSF.YsDataRead = False
            YSF.txtCode.text = ""
        Else
            YSF.YsDataRead = True
        End If

        YSF.nonMessage = nonMessage
        ' The dialog only opens when YsRead finds rows. Otherwise a "no data" message is shown,
        ' unless nonMessage suppresses it.
        If YSF.YsRead(Code, False, False) = True Then
            YSF.ShowDialog()
        Else
            If nonMessage = False Then DevComponents.DotNetBar.MessageBoxEx.Show("자료가 없습니다.!!!", "예 시 회 사 (주)")
        End If

        ' RECODE is copied and then cleared before disposal. A failed read returns whatever RECODE
        ' held, which in the normal case is empty.
        ReturnCode = ""
        ReturnCode = YSF.RECODE
        YSF.RECODE = ""

        YSF.Dispose()
        YSF = Nothing
    End Sub

    ''' <summary>
    ''' Opens the admission/discharge patient lookup. Returns False if the form is already active
    ''' (FormActing) or if firstSetting rejects the input. Returns True once the dialog has been
    ''' shown, even if nothing was chosen.
    ''' </summary>
    Public Function IbSearch(wSurec As SuRec, wKwaSurec() As KwaSuRec, Connection As MySqlConnection, sCheck As String, Gubun As String, ByRef sCode As String, Optional Saup As String = "", Optional Teym As String = "", Optional InfoMsg As Boolean = False, Optional ByRef sCodes() As String = Nothing, Optional ChkVisible As Boolean = False) As Boolean

        Dim IbF As New frm입퇴원조회
        Dim IBRtn As Boolean = False

        If FormActing("frm입퇴원조회") = True Then
            IbF.Dispose()
            Return IBRtn
        End If

        ' Only "퇴원일자" survives as a search mode. Blank and every other Gubun collapse to "통합".
        If Trim(Gubun) <> "퇴원일자" Then Gubun = "통합"

        With IbF
            .StartPosition = FormStartPosition.CenterParent
            .itSaup = Saup
            .teMonth = Teym
            .RECODE = ""
            ' RECODE is cleared before firstSetting. If setup fails, sCode comes back as the
            ' cleared value rather than the caller's input.
            If .firstSetting(Gubun, sCode, sCheck, InfoMsg, ChkVisible) = True Then
                .ShowDialog()
                IBRtn = True
            End If

            ' sCode and sCodes are assigned in both branches, so they are always replaced after
            ' the guard passes.
            sCode = .RECODE
            sCodes = .RECODES

        End With

        Return IBRtn

    End Function
    '입원환자/퇴원환자 조회폼 UIDaecoloader으로 변경 후 간호실 조제참고 때문에 추가 2023.03.08
    Public Function IbSearchF(wSurec As SuRec, wKwaSurec() As KwaSuRec, Connection As MySqlConnection, sCheck As String, Gubun As String, ByRef sCode As String, Optional Saup As String = "", Optional Teym As String = "") As Boolean

        Dim IbF As New frm입퇴원조회

        Dim IBRtn As Boolean = False
        ' This is the same flow as IbSearch, with three differences: forform is set to True, the
        ' info-message and checkbox options are fixed to False, and only the single code is
        ' returned (no sCodes array).
        Dim FOR_FORM As Boolean = True

        If FormActing("frm입퇴원조회") = True Then
            IbF.Dispose()
            Return IBRtn
        End If

        If Trim(Gubun) <> "퇴원일자" Then Gubun = "통합"

        With IbF
            .StartPosition = FormStartPosition.CenterParent
            .itSaup = Saup
            .teMonth = Teym
            .RECODE = ""
            .forform = FOR_FORM
            ' InfoMsg and ChkVisible are hard-coded to False, matching the fixed options of this
            ' variant.
            If .firstSetting(Gubun, sCode, sCheck, False, False) = True Then
                .ShowDialog()
                IBRtn = True
            End If
            sCode = .RECODE
        End With

        Return IBRtn

    End Function

    ''' <summary>
    ''' Opens the miscellaneous-code lookup. "Y" selects the kt table and any other YHgubun selects
    ''' hkt. The chosen code comes back through RECODE on P_kt.
    ''' </summary>
    Public Sub KtSearch(wSurec As SuRec, Connection As MySqlConnection, YHgubun As String, Optional ByRef RtCode As String = "", Optional Gubun As String = "")

        Dim KtF As New frm기타코드조회

        With KtF
            .StartPosition = FormStartPosition.CenterParent
            If UCase(YHgubun) = "Y" Then
                .P_kt.kt_or_hkt = "kt"
                .Text = "기타코드조회"
            Else
                .P_kt.kt_or_hkt = "hkt"
                .Text = "한방기타코드조회"
            End If
            ' A non-empty Gubun pre-fills the category combo and locks it, so the user can only
            ' search within that category.
            If Gubun <> "" Then
                .cmbGubun.Text = Gubun
                .cmbGubun.Enabled = False
            End If
            .ShowDialog()
            RtCode = .P_kt.RECODE

            ' The P_kt fields are reset only after RtCode has been read. Moving the reset above
            ' the read would always return an empty code.
            .P_kt.kt_or_hkt = ""
            .P_kt.RECODE = ""
            .P_kt.Gubun = ""

            .Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Opens the classification-code lookup with the same Y/other split as KtSearch (br or hbr). A
    ''' non-empty Gubun pre-fills and locks the category. RtCode always receives RECODE.
    ''' </summary>
    Public Sub BrSearch(wSurec As SuRec, Connection As MySqlConnection, YHgubun As String, Optional ByRef RtCode As String = "", Optional Gubun As String = "", Optional Location As Point = Nothing)

        Dim BrF As New frm분류코드조회

        With BrF
            .StartPosition = FormStartPosition.CenterParent
            If UCase(YHgubun) = "Y" Then
                .br_or_hbr = "br"
                .Text = "분류코드조회"
            Else
                .br_or_hbr = "hbr"
                .Text = "한방분류코드조회"
            End If

            If Gubun <> "" Then
                .cmbGubun.Text = Gubun
                .cmbGubun.Enabled = False
            End If

            .ShowDialog()

            RtCode = .RECODE

            .Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Opens the ward-room inpatient list for a ward (Dong) and room (Sil) on an optional date.
    ''' bsCode receives the chosen record's RECODE.
    ''' </summary>
    Public Sub ItSearch(wSurec As SuRec, Connection As MySqlConnection, Dong As String, Sil As String, Optional ByRef bsCode As String = "", Optional tUser As String = "", Optional tappPath As String = "", Optional nYmd As String = "")

        Dim ItF As New frm병실입원환자조회

        ' APPPATH is shared state. It is set here, falling back to the startup folder, before
        ' anything else runs in this method.
        APPPATH = tappPath
        If Trim(APPPATH) = "" Then APPPATH = Application.StartupPath

        With ItF
            .StartPosition = FormStartPosition.CenterParent

            call ComNameSeek()

            TableCreate(myCon, "", WSREC.DBDir, "bs")
            TableCreate(myCon, "", WSREC.DBDir, "bsbase")

            ' The bs and bsbase tables are created first, so IbByungsilList can read them before
            ' the dialog opens.
            .IbByungsilList(Dong, Sil, nYmd)

            .ShowDialog()

            bsCode = .RECODE

            .Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Opens the ingredient lookup. Code and Dup are changed only when the user picks something;
    ''' otherwise they keep the caller's values.
    ''' </summary>
    Public Sub SungSearch(Wsurec As SuRec, Connection As MySqlConnection, ByRef Code As String, ByRef Dup As Integer, Optional Location As Point = Nothing)

        Dim SungF As New frm성분조회

        ' A query with empty filters checks whether any data exists at all. If it does not, a
        ' message is shown and the method exits without creating the dialog.
        If Not SungF.SungDataQuery("", "", False) Then
            MsgBox("등록된 데이타가 없습니다!!!", MsgBoxStyle.Information, "Example Corp")
            Exit Sub
        End If

        With SungF
            .StartPosition = FormStartPosition.CenterParent

            .ShowDialog()

            ' A non-blank RetCode means a selection was made. NextData then supplies the duplicate
            ' index returned through Dup.
            If Not .RetCode = "" Then
                Code = .RetCode
                Dup = .NextData
            End If

            .RetCode = ""
            .NextData = 0

            .Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Opens the pharmaceutical-company lookup. YH_Index is 1 for "H" and 0 for every other value.
    ''' Returns False only when GMSearch finds nothing; after the dialog it returns True even if the
    ''' user cancels.
    ''' </summary>
    Public Function SiteListSearch(Wsurec As SuRec, Connection As MySqlConnection, Y_H_Gubun As String, ByRef gCode As String, ByRef Myung As String, ByRef tel As String) As Boolean

        Dim DrugStore As New frm제약회사조회

        If UCase(Y_H_Gubun) = "H" Then
            DrugStore.YH_Index = 1
        Else
            DrugStore.YH_Index = 0
        End If

        ' tel is only passed into GMSearch and is not reassigned after the dialog. Only gCode and
        ' Myung take the selection.
        If DrugStore.GMSearch(gCode, Myung, tel) = False Then Return False
        With DrugStore
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            gCode = .Psl.Code
            Myung = .Psl.Site
            .Dispose()
        End With
        Return True

    End Function

    ''' <summary>
    ''' Same flow as SiteListSearch, but it starts with CGMSearch and marks the form with _SearchGm
    ''' before showing it.
    ''' </summary>
    Public Function ShowCGmSearch(Wsurec As SuRec, Connection As MySqlConnection, Y_H_Gubun As String, ByRef gCode As String, ByRef Myung As String, ByRef tel As String) As Boolean

        Dim DrugStore As New frm제약회사조회

        If UCase(Y_H_Gubun) = "H" Then
            DrugStore.YH_Index = 1
        Else
            DrugStore.YH_Index = 0
        End If

        If DrugStore.CGMSearch(gCode, Myung, tel) = False Then Return False
        With DrugStore
            ' _SearchGm is set after CGMSearch has run, so it applies only to what the form does
            ' while shown.
            ._SearchGm = True
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            gCode = .Psl.Code
            Myung = .Psl.Site
            .Dispose()
        End With
        Return True

    End Function

    ''' <summary>
    ''' Opens the vaccine lookup. The current code and a date (carried in lopperid) are preset on
    ''' irR. Code changes only when VcSearch succeeds and the dialog is shown.
    ''' </summary>
    Public Sub IRYsSearch(Wsurec As SuRec, Connection As MySqlConnection, Optional ByRef Code As String = "", Optional Ymd As String = "")

        Dim IRYsF As New frm예방접종백신조회

        ' The presets are written before VcSearch runs, so the search can use them.
        IRYsF.irR.VcnCode = Code
        IRYsF.irR.lopperid = Ymd

        If IRYsF.VcSearch("") = True Then

            With IRYsF
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()
                Code = .irR.ReCode
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' 약물의 KIMS 테이터를 보여주는 메소드
    ''' </summary>
    Private Sub ShowKimsInfo(patStr As String)
        ' Application.OpenForms is searched by form name, which gives Nothing when no frmKimsApi
        ' window exists. Both branches activate the window and print, and only a newly created
        ' window also needs Show.
        Dim kimsF As frmKimsApi = Application.OpenForms("frmKimsApi")
        Dim IsOpen = kimsF IsNot Nothing
        If Not IsOpen Then kimsF = New frmKimsApi

        Try
            If IsOpen Then
                kimsF.Activate()
                kimsF.PrintDrugInfoWeb(patStr)
            Else
                kimsF.Activate()
                kimsF.PrintDrugInfoWeb(patStr)
                kimsF.Show()
            End If
        Catch ex As Exception
            If kimsF Is Nothing Then Exit Sub

            ' After a failure the window is closed, and the call starts over only when an open
            ' window was reused.
            kimsF.Close()
            ' The closed window leaves OpenForms, so the retry creates a fresh window with IsOpen
            ' False. A second failure inside that retry therefore stops without further recursion.
            If IsOpen Then ShowKimsInfo(patStr)
        End Try

    End Sub

    ''' <summary>
    ''' 약물을 화면에 출력하는 함수
    ''' </summary>
    ''' <param name="patStr">환자정보</param>
    ''' <param name="medStr">약 정보</param>
    ''' <param name="autoPrint">자동 출력</param>
    Private Sub ShowDrugInfo(patStr As String, medStr As String, Optional autoPrint As Boolean = False)
        ' Shows patient and drug information in frmDruginfo의약품정보조회. With autoPrint, a new instance
        ' is always built and never shown, so printing does not take over an open window. Without
        ' autoPrint, an open window is reused and activated.
        Dim formName = "frmDruginfo의약품정보조회"
        Dim druginfoF = Application.OpenForms(formName)
        Dim drugInfoForm As frmDruginfo의약품정보조회 = Nothing
        Dim IsOpen = False

        Try
            ' Reuse happens only when autoPrint is False and a window with that name is already
            ' open.
            If Not autoPrint AndAlso druginfoF IsNot Nothing Then
                drugInfoForm = druginfoF
                IsOpen = True
            Else
                drugInfoForm = New frmDruginfo의약품정보조회
            End If

            ' The patient part and the drug part are joined into one string before being sent to
            ' the form.
            drugInfoForm.DrugInfoCallWeb(patStr & medStr, autoPrint)

            If Not autoPrint Then
                If IsOpen Then drugInfoForm.Activate() Else drugInfoForm.Show()
            End If

        Catch ex As Exception
            If drugInfoForm Is Nothing Then Exit Sub
            drugInfoForm.Close()
            ' As in ShowKimsInfo, the call retries once, and only when an existing window was
            ' reused and failed. The retry then opens a new one.
            If IsOpen Then ShowDrugInfo(patStr, medStr, autoPrint)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a URL into frmDruginfo의약품정보조회, using the same reuse rule as ShowDrugInfo. The window
    ''' caption is set from name. Unlike ShowDrugInfo, a failure closes the window and there is no
    ''' retry.
    ''' </summary>
    Private Sub ShowCsMedi(url As String, Optional autoPrint As Boolean = False, Optional name As String = "")

        Dim formName = "frmDruginfo의약품정보조회"
        Dim druginfoF = Application.OpenForms(formName)
        Dim drugInfoForm As frmDruginfo의약품정보조회 = Nothing

        Try
            Dim IsOpen = False
            If Not autoPrint AndAlso druginfoF IsNot Nothing Then
                drugInfoForm = druginfoF
                IsOpen = True
            Else
                drugInfoForm = New frmDruginfo의약품정보조회
            End If

            ' The caption is overwritten on each call, including when an already open window is
            ' reused.
            drugInfoForm.Text = name

            drugInfoForm.CsMediCallWeb(url, autoPrint)
            If Not autoPrint Then
                If IsOpen Then drugInfoForm.Activate() Else drugInfoForm.Show()
            End If
        Catch ex As Exception
            ' drugInfoForm can still be Nothing if the form constructor threw, which is why the
            ' null-conditional Close is used.
            drugInfoForm?.Close()
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Opens the non-covered-item lookup, pre-searched in two stages. First it searches by yCode
    ''' with ListLoad mode 1. If that fails, it searches by the first three characters of ysMyung
    ''' (for example "ABCDEF" searches "ABC"). If both fail, the full name is placed in the search
    ''' box for the user to edit.
    ''' </summary>
    Public Sub YakgaBigubSearch(Wsurec As SuRec, Connection As MySqlConnection, ByRef yCode As String, ByRef ysMyung As String)

        Dim YaBigup As New frm비급여코드조회
        YaBigup.pyCode = ""

        ' A hit on the code search switches the search combo to index 1, matching the mode that
        ' found it.
        If YaBigup.ListLoad(1, yCode, 0, True) Then
            YaBigup.cmbSeek.SelectedIndex = 1
        ElseIf YaBigup.ListLoad(0, Left(ysMyung, 3), 0, False) = False Then
            YaBigup.txtSeek.Text = ysMyung
        End If
        With YaBigup

            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            ' pyCode was cleared before loading, so yCode becomes empty unless the dialog sets it.
            yCode = .pyCode
            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Opens the bundle lookup. "H" selects the hmc table and every other value selects mc. If
    ''' McQuery finds nothing, a message is shown and Code keeps its input.
    ''' </summary>
    Public Sub McSearch(Wsurec As SuRec, Connection As MySqlConnection, YHgubun As String, Gubun As String, ByRef Code As String)

        Dim McF As New frm묶음조회
        If UCase(YHgubun) = "H" Then
            McF.Mc_or_Hmc = "hmc"
        Else
            McF.Mc_or_Hmc = "mc"
        End If

        ' The query runs before StartPosition is set and before the dialog is shown, so an empty
        ' result never opens a window.
        If McF.McQuery(Gubun, Code) = False Then
            Msg("자료가 없습니다.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
            Exit Sub
        End If

        With McF
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()

            Code = .RECODE

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Opens the treatment-chart lookup for one month. Returns False when the form is already
    ''' active or firstSetting finds no chart data. sCode is the search key going in and the chosen
    ''' chart (jnChart) coming out.
    ''' </summary>
    Public Function jnQuery(Wsurec As SuRec, Connection As MySqlConnection, jItem As String, sYm As String, sWeibgu As String, ByRef sCode As String, Optional sYuhyung As String = "", Optional YangHanGubun As String = "Y", Optional sSaup As String = "01") As Boolean

        Dim JangF As New frm진료차트조회

        ' A second instance is not opened. The new form is disposed and sCode is left unchanged.
        If FormActing("frm진료차트조회") Then
            JangF.Dispose()
            Return False
        End If

        Dim JnRtn As Boolean = False

        With JangF
            .jnChart = ""
            .jItem = jItem
            ' "Y" reads from WSREC.JinryoDir and "H" from WSREC.MisDir, each followed by the
            ' business code (for example sSaup "01" appends "01"). Other values leave DBName at
            ' the form's own value.
            Select Case UCase(YangHanGubun)
                Case "Y"
                    .DBName = WSREC.JinryoDir & sSaup

                Case "H"
                    .DBName = WSREC.MisDir & sSaup
            End Select

            ' 추가 특수환자 기능 테스트 23.08.02
            Select Case UCase(jItem)
                ' Matching uses UCase but reassigns fixed strings, so "jn" also becomes "JR".
                ' Items other than JN and CJN keep the value set just above.
                Case "JN"
                    .jItem = "JR"
                Case "CJN"
                    .jItem = "CJR"
            End Select

            ' 통합 다이렉트로 들어왔을때 정보를 설정하여 차트정보를 받아옴 23.08.01
            .sWeibgu = sWeibgu
            .sYuhyung = sYuhyung
            .sYm = sYm

            ' 차트 데이터가 있을 경우 최초 세팅
            If .firstSetting(sCode) Then
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()

                JnRtn = True
            End If


            ' jnChart was cleared at the start, so sCode comes back empty when setup fails or
            ' nothing is chosen.
            sCode = .jnChart

            .Dispose()

        End With
        Return JnRtn
    End Function

    ''' <summary>
    ''' Lists the jin table entries of one category in a topmost picker. ReturnCode receives the
    ''' chosen code. Returns False without showing anything when the category has no rows.
    ''' </summary>
    Public Function JnSearch(wSurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef ReturnCode As String) As Boolean
        Dim frmJN As New frmPromiseSearch With {.TopMost = True}

        Dim JnRtn As Boolean = False
        ' Passing through Val normalizes the category: "05" becomes "5", and non-numeric text
        ' becomes "0". The label and the jn_gubun filter both use this normalized value.
        Gubun = Val(Gubun)

        With frmJN
            .lblGubun.Text = Gubun
            .SoTrue = False
            modCommon.TableCreate(myCon, "", WSREC.DBDir, "jin")
            Dim myData As DataTable
            Dim sSQL As String = " SELECT jn_code, jn_myung FROM jin "
            sSQL += " WHERE jn_gubun = '" & Gubun & "' "
            sSQL += " ORDER BY jn_code ASC "
            myData = My_SELECT(myCon, sSQL, WSREC.DBDir)
            ' Exit Function leaves the function's implicit return value at its default of False.
            ' ReturnCode is not touched on this path.
            If myData.Rows.Count = 0 Then
                Msg("등록된 자료가 없습니다", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
                myData = Nothing
                JnRtn = False
                Exit Function
            End If
            JnRtn = True

            Dim i As Integer = 0
            With frmJN
                Dim mySheet = .sprJin.Sheets(0)
                mySheet.Columns(1).Visible = False
                mySheet.RowCount = myData.Rows.Count

                ' Each row goes into the grid: code in column 0, name in column 2, and column 1
                ' hidden. i advances by one per row, so rows map one-to-one onto the RowCount set
                ' above.
                For Each Row As DataRow In myData.Rows
                    mySheet.Cells(i, 0).Value = Trim(Row.Item("jn_code") & "")
                    mySheet.Cells(i, 2).Value = Trim(Row.Item("jn_myung") & "")
                    i += +1
                Next
            End With

            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()
            .Dispose()
            ' ReturnCode is taken from RECODE after the modal dialog has closed.
            ReturnCode = frmJN.RECODE
        End With
        Return JnRtn
    End Function

    ''' <summary>
    ''' Wraps SoSearch2 and returns a category-prefixed code. A numeric category is zero-padded to
    ''' two digits, and anything else is padded with spaces or cut to two characters by LSet. For
    ''' example, category "3" and code "0001" give "030001", and category "A" gives "A 0001".
    ''' Returns False when no code was chosen.
    ''' </summary>
    Public Function SoSearch(wSurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef Code As String, Optional Han As Boolean = False, Optional Location As Point = Nothing) As Boolean
        Dim sModel = SoSearch2(Gubun,Han)
        If sModel.code = "" Then Return False
        If IsNumeric(sModel.gubun) Then
            sModel.gubun = Format(Val(sModel.gubun), "00")
        Else
            sModel.gubun = LSet(sModel.gubun, 2)
        End If
        Code = sModel.gubun & sModel.code

        Return True

    End Function
    ''' <summary>
    ''' Shows the promise-code picker for one category. The chosen model is passed back through
    ''' callback, which the controller holds. If SetSoList finds no entries, a message is shown and
    ''' no form opens.
    ''' </summary>
    Public Sub SoSearch(ByVal soGubun As String, ByVal callback As System.Delegate, Optional hanbang As Boolean = False)
        modCommon.TableCreate(myCon, "", WSREC.DBDir, "so")
        Dim controller = New 약속코드조회Controller(soGubun, callback, hanbang)
        If Not controller.SetSoList() Then
            modCommon.Msg("자료가 없습니다.!!!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
            Exit Sub
        End If

        Dim soF As New Frm약속코드조회(controller) With {.TopMost = True}
        ' Categories "1" to "9" and "A" to "F" each have a title. Any other value leaves the label
        ' at its designer text.
        Select Case soGubun
            Case "1"
                soF.lblTitle.Text = "방사선소견서"
            Case "2"
                soF.lblTitle.Text = "진료소견서"
            Case "3"
                soF.lblTitle.Text = "진료의뢰"
            Case "4"
                soF.lblTitle.Text = "캡쳐소견"
            Case "5"
                soF.lblTitle.Text = "참고사항"
            Case "6"
                soF.lblTitle.Text = "조제참고"
            Case "7"
                soF.lblTitle.Text = "간호기록지"
            Case "8"
                soF.lblTitle.Text = "컨설트요청"
            Case "9"
                soF.lblTitle.Text = "컨설트답변"
            Case "A"
                soF.lblTitle.Text = "TRANSFER 요청"
            Case "B"
                soF.lblTitle.Text = "TRANSFER 답변"
            Case "C"
                soF.lblTitle.Text = "외출/외박사유"
            Case "D"
                soF.lblTitle.Text = "컨설트요청(외래)"
            Case "E"
                soF.lblTitle.Text = "컨설트답변(외래)"
            Case "F"
                soF.lblTitle.Text = "환자메모"
        End Select

        soF.ShowDialog()
        soF.Dispose()

    End Sub
    ''' <summary>
    ''' Maps numeric categories 10, 11 and 12 to "A", "B" and "C", then runs the picker and returns
    ''' the model the callback delivered. A fresh SoModel is returned when nothing was picked.
    ''' </summary>
    Public Function SoSearch2(ByVal gubun As String, Optional ByVal hanbang As Boolean = False) As SoModel

        ' Val reads letters as 0, so "A" to "F" pass through unchanged. Numbers above 12 return
        ' Nothing before any dialog opens.
        Select Case Val(gubun)

            Case 10
                gubun = "A"

            Case 11
                gubun = "B"

            Case 12
                gubun = "C"

            Case Is > 9
                Return Nothing

        End Select

        Dim sModel = New SoModel


        ' The lambda captures sModel, so the controller's callback replaces the local variable
        ' that is returned below.
        Dim myCallback = Sub(s)
                             sModel = s
                         End Sub

        ' The picker is modal, so the callback has already run, if it runs at all, by the time the
        ' next line executes.
        SoSearch(gubun, myCallback, hanbang)

        Return sModel
    End Function

    ''' <summary>
    ''' Opens the JH lookup, either by type code (when Yuhyung is given) or by name. Only the
    ''' matching text box is made visible. Returns True when the read found rows and the dialog was
    ''' shown. Code and Myung are always overwritten from RECODE and REMYUNG.
    ''' </summary>
    Public Function JHsearch(Wsurec As SuRec, Connection As MySqlConnection, Yuhyung As String, ByRef Code As String, ByRef Myung As String) As Boolean
        ''유형'code변환 Subroutine추가 03.02.26
        Dim JhF As New frmJhSearch

        modCommon.TableCreate(myCon, "", WSREC.DBDir, "jh")

        With JhF
            .StartPosition = FormStartPosition.CenterParent
            .NextData = ""
            .txtGubun.text = Yuhyung
            JHsearch = False
            ' A non-blank type switches the read to "유형" mode against txtGubun. A blank type reads
            ' everything and focuses the name field.
            If Yuhyung <> "" Then
                .txtGubun.Visible = True
                If .JhRead("유형") Then
                    .TextVisible(.txtGubun)
                    .ShowDialog()
                    JHsearch = True
                Else
                    JHsearch = False

                End If
            Else
                .txtMyung.Visible = True
                If .JhRead("") Then
                    .TextVisible(.txtMyung)
                    .ShowDialog()
                    JHsearch = True
                Else
                    JHsearch = False
                End If
            End If
            ' These are assigned after both branches, so a failed read also replaces the caller's
            ' Code and Myung.
            Code = .RECODE
            Myung = .REMYUNG
            .Dispose()
        End With
    End Function


    ''' <summary>
    ''' Opens the guarantee-code lookup. On success, code, name and address come from the form. If
    ''' BoRead finds nothing, a message is shown, all three outputs are cleared, and the function
    ''' returns False.
    ''' </summary>
    Public Function BoSeek(Wsurec As SuRec, Connection As MySqlConnection, ByRef Code As String, ByRef Myung As String, ByRef Juso As String) As Boolean
        Dim boF As New frmBoSearch

        ' The table check runs before BoRead so the form queries an existing table.
        TableExist(myCon, "", WSREC.DBDir, "bo", True)
        With boF
            ' The dialog opens only when the initial read, with index 0 and an empty key,
            ' succeeds.
            If .BoRead(0, "") = True Then
                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()

                Code = .RECODE
                Myung = .REMYUNG
                Juso = .REJUSO
                BoSeek = True

            Else
                Msg("등록된 보장기호가 없습니다.!!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
                Code = ""
                Myung = ""
                Juso = ""
                BoSeek = False
            End If

            .Dispose()

        End With

    End Function

    ''' <summary>
    ''' Legacy-signature wrapper around the model-based dpSearch. Only the code field of the picked
    ''' model is returned. True means that code is non-blank.
    ''' </summary>
    Public Function dpSearch(Wsurec As SuRec, Connection As MySqlConnection, Code As String, Gubun As String, ByRef rCode As String, Optional Location As Point = Nothing) As Boolean
        Dim dp = New DpModel()
        Call dpSearch(Code, Gubun, dp)
        rCode = dp.code
        Return Not String.IsNullOrWhiteSpace(rCode)
    End Function

    ''' <summary>
    ''' Shows the dp picker. The form reports its selection through the constructor callback, which
    ''' writes the local dp. refDp is replaced only when DataQuery finds rows.
    ''' </summary>
    Public Function dpSearch(Code As String, Gubun As String, ByRef refDp As DpModel) As Boolean
        Dim dp = New DpModel()

        ' The Using block disposes the form on every return path, including the early Return False
        ' below.
        Using DpF As New frmdpSearch(Sub(dpModel As DpModel) dp = dpModel)
            TableExist(myCon, "", WSREC.DBDir, "dp", False)
            DpF.Gubun = Gubun
            DpF.ChangedGubunSpread(Gubun)

            If DpF.DataQuery(Code) Then
                DpF.StartPosition = FormStartPosition.CenterParent
                DpF.ShowDialog()

                refDp = dp
                ' Success means either the code or the yoyangkiho is present. For example, an
                ' empty code with a non-empty yoyangkiho still returns True.
                Return Not String.IsNullOrWhiteSpace(refDp.code & refDp.yoyangkiho)
            End If

            Return False
        End Using
    End Function

    ''' <summary>
    ''' Opens the DRG search form and returns its _Drcode, but only when the form reports IsDisposed
    ''' after the dialog closes. In any other case no Return runs and the caller receives Nothing.
    ''' The return type is not declared, so it is Object.
    ''' </summary>
    Public Function DRGSearch(cUsrR As userRecord)

        Using DrgF As New frmDRGSearch
            With DrgF
                TableExist(myCon, "", WSREC.DBDir, "drgreport", True)
                TableExist(myCon, " ", WSREC.DBDir, "sdr", True)
                ' The user record is handed over only when it has an ID. Otherwise the form keeps
                ' its own cUsrR.
                If cUsrR.ID <> "" Then .cUsrR = cUsrR

                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()

                ' The Using block has not disposed the form yet at this point, so IsDisposed
                ' reflects what happened while the dialog was running.
                If .IsDisposed Then
                    Return DrgF._Drcode
                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' Lists mrdic terms from the emr database, sorted by name, and returns the chosen code and
    ''' name. If the dictionary is empty, a message is shown and FindCode and FindName are left
    ''' unchanged.
    ''' </summary>
    Public Sub MRDicSeek(ByRef FindCode As String, Optional ByRef FindName As String = "")

        Dim sSql = " SELECT mrd_code, mrd_name FROM mrdic "
        sSql += " ORDER BY mrd_name ASC "
        ' The query runs before the form is created, so an empty dictionary never builds the
        ' window.
        Dim myData = My_SELECT(myCon, sSql, "emr")

        If myData.Rows.Count = 0 Then
            Msg("등록된 용어가 없습니다.!!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
            myData = Nothing
            Exit Sub
        End If

        Dim MrdicF As New frmMRDicSeek

        MrdicF.MRDicLoad(myData)

        With MrdicF
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()

            FindCode = .FindCode
            FindName = .FindName
            .Dispose()

        End With

        myData = Nothing

    End Sub
    ''' <summary>
    ''' Opens the frmYeChasu picker for mCode and returns its ybChasu. A blank or whitespace code
    ''' returns "" without showing anything.
    ''' </summary>
    Public Function YeChasu(ByVal mCode As String) As String

        If Trim(mCode) = "" Then Return ""

        ' The code reaches the form only through Tag, so the form has to read Tag to know which
        ' item to load.
        Dim cForm As New frmYeChasu With {.Tag = mCode}

        cForm.ShowDialog()

        Return cForm.ybChasu

    End Function
    Public Sub ShowClassificationList(mUsrR As userRecord)
        ' 특정 조건에 따라 분류가 달라지므로 매개체 객체를 이용하여 분리한다. (23.09.25)
        Dim view As New Frm환자분류리스트
        Dim controller As New ClassificationController(view, mUsrR)

        ' Show is modeless, so the method returns straight away. The controller built above stays
        ' reachable only through whatever it attached to the view.
        view.Show()
    End Sub
    ''' <summary>
    ''' Lists diagnosis codes for a patient and period through GetDataTable_Sk. Returns False,
    ''' without creating a window, when there are no rows. DialogShow chooses between a modal window
    ''' that is disposed afterwards and a modeless window left open.
    ''' </summary>
    Public Function SkRead(ByVal Ymd As String, ByVal Saup As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Weibgu As String, Optional DialogShow As Boolean = True) As Boolean

        Dim P = New frmSkRead
        Dim Dt = GetDataTable_Sk(Ymd, Saup, Chart, Yuhyung, Weibgu)
        If Dt.Rows.Count = 0 Then
            Dt = Nothing
            Return False
        End If
        P.dT = Dt
        P.Saup = Saup
        ' In the modeless branch the form is not disposed here, so its lifetime ends when the user
        ' closes it.
        If DialogShow Then
            P.ShowDialog()
            P.Dispose()
        Else
            P.Show()
        End If
        P = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Builds the patient's diagnosis rows over a date range. For inpatients (Weibgu "1") the range
    ''' comes from ItRead. For everyone else it is the month of Ymd. The range is turned into one
    ''' SELECT per monthly js table, joined with UNION ALL, and run against the clinic or hanbang
    ''' database of that business.
    ''' </summary>
    Public Function GetDataTable_Sk(ByVal Ymd As String, ByVal Saup As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Weibgu As String) As DataTable

        Dim StartYmd As String = ""
        Dim EndYmd As String = ""

        Dim Ibymd As String = ""
        Dim iStartYmd As String = ""
        Dim iEndYmd As String = ""

        If Ymd = "" Then
            Ymd = Format(Date.Now, "yyyyMMdd")
        End If

        ' Only Weibgu "1" goes through the admission lookup. Every other value uses the whole
        ' calendar month.
        If Trim(Weibgu) = "1" Then

            Call ItRead(Chart, Ymd, Ibymd, iStartYmd, iEndYmd, "1")

            '입원여부 체크(입원시 종료일까지 표시)
            If UCase(Left(Trim(WSREC.Setup42), 1)) = "Y" Then
                ' When Setup42 starts with "Y", the range starts at the coverage start. Otherwise
                ' it starts at the admission date. Either falls back to Ymd when ItRead found
                ' nothing, and the end likewise falls back to Ymd.
                StartYmd = IIf(iStartYmd = "", Ymd, iStartYmd)    '시작일자
            Else
                StartYmd = IIf(Ibymd = "", Ymd, Ibymd)     '입원일자
            End If
            EndYmd = IIf(iEndYmd = "", Ymd, iEndYmd)     '퇴원일자

        Else
            ' Day 31 is written for every month and corrected below for shorter months.
            StartYmd = Left(Ymd, 6) & "01"    '시작일자
            EndYmd = Left(Ymd, 6) & "31"      '종료일자
        End If

        ' If the day part is larger than the month's length, it is clamped to the last day. For
        ' example, a day part of 31 in a 30-day month becomes 30. The string day is compared
        ' numerically with the integer from DaysInMonth.
        StartYmd = IIf(Mid(StartYmd, 7, 2) > Date.DaysInMonth(Mid(StartYmd, 1, 4), Mid(StartYmd, 5, 2)), Mid(StartYmd, 1, 6) & Date.DaysInMonth(Mid(StartYmd, 1, 4), Mid(StartYmd, 5, 2)), StartYmd)
        EndYmd = IIf(Mid(EndYmd, 7, 2) > Date.DaysInMonth(Mid(EndYmd, 1, 4), Mid(EndYmd, 5, 2)), Mid(EndYmd, 1, 6) & Date.DaysInMonth(Mid(EndYmd, 1, 4), Mid(EndYmd, 5, 2)), EndYmd)

        ' Val turns the eight-digit yyyyMMdd string into a number, and the format mask inserts
        ' dashes to give yyyy-MM-dd text, which converts to a Date. This is why the day clamping
        ' above must come first.
        Dim dateStart As Date = Format(Val(StartYmd), "0000-00-00")   '기간시작
        Dim dateEnd As Date = Format(Val(EndYmd), "0000-00-00")   '기간종
        Dim dateStart2 As Date = dateStart

        '한방
        Dim isHan As Boolean = IIf(WKSREC(Val(Saup)).kSetup11 = "Y", True, False)
        ' The database name is the MisDir or JinryoDir prefix followed by the business code,
        ' chosen by that business's kSetup11 flag.
        Dim orgTable As String = IIf(isHan, WSREC.MisDir, WSREC.JinryoDir) & Saup
        Dim formTable As String = WSREC.DBDir & "." & IIf(isHan, "hsk", "sk")
        Dim sSql As System.Text.StringBuilder = New StringBuilder()

        

        ' Loops one month at a time from the start month to the end month, comparing yyyyMM text.
        ' Months without a js table are skipped.
        Do While Format(dateStart2, "yyyyMM") <= Format(dateEnd, "yyyyMM")
            Dim jsTable = "js" & Format(dateStart2, "yyyyMM")
            If TableExists(orgTable, jsTable) Then
                If sSql.ToString() <> "" Then sSql.AppendLine(" UNION ALL ")
                ' The first month starts at the start day, the last month ends at the end day, and
                ' months in between cover 01 to 31. For example, a range from day 15 of one month
                ' to day 10 two months later gives 15–31, 01–31 and 01–10.
                Dim startDd As String = IIf(Format(dateStart2, "yyyyMM") = Format(dateStart, "yyyyMM"), Format(dateStart, "dd"), "01")
                Dim endDd As String = IIf(Format(dateStart2, "yyyyMM") = Format(dateEnd, "yyyyMM"), Format(dateEnd, "dd"), "31")
                sSql.AppendLine(" SELECT js_skcode, js_part, js_kwamok, js_symd, js_result, ")
                sSql.AppendLine(" js_sanghae, js_specialcode, js_username, js_jinchal, js_dup, ")
                sSql.AppendLine(" js_etc1, js_etc2, js_etc3, js_etc4, js_etc5, js_etc6, js_etc7, js_etc8, js_etc9, js_etc10 ")
                sSql.AppendLine(" FROM " + jsTable + " ")
                sSql.AppendLine(" WHERE js_jrauto >= 0 ")
                sSql.AppendLine(" AND js_saup = '" + SqlValue(Saup) + "' ")
                sSql.AppendLine(" AND js_weibgu = '" + SqlValue(Weibgu) + "' ")
                sSql.AppendLine(" AND js_chart = '" + SqlValue(Chart) + "' ")
                sSql.AppendLine(" AND js_yuhyung = '" + SqlValue(Yuhyung) + "' ")
                sSql.AppendLine(" AND js_dd >= '" + startDd + "' ")
                sSql.AppendLine(" AND js_dd <= '" + endDd + "' ")

            End If
            
            dateStart2 = dateStart2.AddMonths(1)
        Loop

        ' When no monthly table exists in the range, an empty DataTable is returned, so callers
        ' see zero rows rather than an error.
        If Trim(sSql.ToString()) = "" Then
            Return New DataTable()
        Else
            Dim query As String = "SELECT * FROM (" & sSql.ToString() & ") Tbl "

            ' Rows are ordered newest month first. Within a month they are ordered by start date
            ' ascending, then by visit and duplicate number.
            query &= " ORDER BY LEFT(js_symd, 6) DESC, js_symd, js_jinchal, js_dup "

            Return My_SELECT(myCon, query, orgTable)
        End If

    End Function
    ''' <summary>
    ''' Finds the admission date and the coverage start and end for a chart as of Ymd. Gubun "1"
    ''' limits the search to ch_jabo '0' and any other value excludes it. The ByRef outputs are left
    ''' unchanged when nothing matches.
    ''' </summary>
    Private Sub ItRead(ByVal Chart As String, ByVal Ymd As String, ByRef Ibymd As String, ByRef StartYmd As String, ByRef EndYmd As String, Optional ByVal Gubun As String = "")

        ' GROUP_CONCAT orders matches by coverage start, newest first, and SUBSTRING_INDEX keeps
        ' only the first entry. The result is one "admission/start/end" string, with end empty
        ' when ch_endymd is NULL.
        Dim strSQL = " SELECT SUBSTRING_INDEX(GROUP_CONCAT(it_ibymd, '/', ch_startymd,'/', IFNULL(ch_endymd, '') ORDER BY ch_startymd DESC), ',', 1) AS data FROM it "
        strSQL &= " INNER JOIN ich "
        strSQL &= " ON it_chart = ch_chart AND it_ibymd = ch_ibymd "
        strSQL &= " WHERE ch_chart = '" & SqlValue(Chart) & "' "
        strSQL &= "  AND ch_ibymd <= '" & SqlValue(Ymd) & "' "
        strSQL &= "  AND ((ch_gubun = '0' AND ch_startymd <= '" & SqlValue(Ymd) & "' ) OR (ch_startymd <= '" & SqlValue(Ymd) & "' AND ch_endymd >= '" & SqlValue(Ymd) & "' )) "
        ' A row qualifies if its coverage has started and either is of type '0' or has an end date
        ' not before Ymd. The admission must also be on or before Ymd.
        strSQL &= "  AND ch_jabo " & IIf(Gubun = "1", "= '0'", "<> '0'")

        Dim tmpDt As DataTable = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count > 0 Then

            ' An aggregate query without GROUP BY always returns one row, so a missing match shows
            ' up as a NULL value rather than zero rows.
            If Not IsDBNull(tmpDt.Rows(0).Item(0)) Then

                ' The split gives exactly three parts because the end part is written as '' when
                ' NULL. For example, "A/B/" yields "A", "B" and "".
                Dim tmpData As String() = Split(tmpDt.Rows(0).Item(0), "/")
                Ibymd = tmpData(0)      '입원일자
                StartYmd = tmpData(1)   '자격시작일자
                EndYmd = tmpData(2)     '자격종료일자

            End If
        End If

        tmpDt = Nothing
    End Sub

    ''' <summary>
    ''' Escapes a value for embedding inside single quotes in MySQL. Nothing is treated as an empty
    ''' string.
    ''' </summary>
    Private Shared Function SqlValue(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Opens the acupoint lookup for a code category. A blank Gubun shows a message and returns
    ''' False with no changes. Otherwise Code and Myung are replaced from P_hy whether or not the
    ''' dialog was shown.
    ''' </summary>
    Public Function hySearch(wSurec As SuRec, Connection As MySqlConnection, Gubun As String, ByRef Code As String, ByRef Myung As String) As Boolean

        Dim hyF As New frm경혈조회

        ' This check runs before anything is set on the form, so the early return leaves the
        ' caller's Code and Myung untouched.
        If Trim(Gubun) = "" Then
            Msg("코드구분을 확인하세요.!!!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
            Return False
        End If

        With hyF
            .P_hy.Code = Trim(Code)
            .P_hy.Myung = Trim(Myung)
            If .hyCodeLoad(Gubun, Code) Then

                .StartPosition = FormStartPosition.CenterParent
                .ShowDialog()

                hySearch = True

            Else
                hySearch = False
            End If

            ' The form was preset with the trimmed inputs above, so these are the values that come
            ' back unless the form changes them.
            Code = .P_hy.Code
            Myung = .P_hy.Myung
            .Dispose()

        End With

    End Function

    ''' <summary>
    ''' Shows the acupoint list for a drug code. The return value is the form's hyAdded flag. The
    ''' code and name strings are copied out only when that flag is set.
    ''' </summary>
    Public Function hyulListSeek(wSurec As SuRec, tCon As MySqlConnection, ysCode As String, Optional ByRef hyCodes As String = "", Optional ByRef hyNames As String = "") As Boolean

        Dim hyLst As New frmHyulList()

        With hyLst
            .ysCode = ysCode

            .Environment_Setting()

            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()

            ' Assigning to the function name sets the return value while the With block continues.
            hyulListSeek = .hyAdded

            If hyulListSeek Then
                hyCodes = .hyCodes
                hyNames = .hyNames
            End If
            .Dispose()

        End With
        hyLst = Nothing

    End Function
    ''' <summary>
    ''' Short-list variant. The list is loaded first, and an empty list returns False without
    ''' creating the form, which is then built from the loaded list.
    ''' </summary>
    Public Function hyulListShortSeek(wSurec As SuRec, tCon As MySqlConnection, ysCode As String, Optional ByRef hyCodes As String = "", Optional ByRef hyNames As String = "") As Boolean
        Dim list = frmHyulListShort.GetHyhList(ysCode)
        If list.Count = 0 Then Return False

        Dim hyLst As New frmHyulListShort(list)
        With hyLst
            .StartPosition = FormStartPosition.CenterParent
            .ysCode = ysCode

            .Environment_Setting()

            .ShowDialog()

            hyulListShortSeek = .hyAdded

            If hyulListShortSeek Then
                hyCodes = .hyCodes
                hyNames = .hyNames
            End If
            .Dispose()

        End With
    End Function

    ''' <summary>
    ''' Opens the diagnosis-add form. Returns its skAdded flag and copies skCodes only when
    ''' something was added.
    ''' </summary>
    Public Function skAdd(wSurec As SuRec, tCon As MySqlConnection, Optional ByRef skCodes As String = "") As Boolean

        Dim skAddF As New frmSkAdd

        With skAddF
            .StartPosition = FormStartPosition.CenterParent

            ' The flag is reset before showing, so closing without adding returns False.
            .skAdded = False

            .Environment_Setting()

            .ShowDialog()

            skAdd = .skAdded

            If skAdd Then
                skCodes = .skCodes
            End If
            .Dispose()

        End With
        skAddF = Nothing

    End Function

    ''' <summary>
    ''' Opens the acupoint-add form through HyulAddController. The result is read from the
    ''' controller, not the form, after the dialog closes.
    ''' </summary>
    Public Function hyulAdd(wSurec As SuRec, Con As MySqlConnection, ysCode As String, Optional ByRef hyCodes As String = "") As Boolean

        ' hyCodes is cleared first, so callers get an empty string unless the controller reports
        ' an addition.
        hyCodes = ""
        Dim hyulAddF As New frmHyulAdd
        Dim hyController = New HyulAddController(hyulAddF, ysCode)

        With hyulAddF
            .StartPosition = FormStartPosition.CenterParent
            .ShowDialog()

            If hyController.HyAdded Then hyCodes = hyController.HyCodes
            .Dispose()
        End With

        Return hyController.HyAdded

    End Function
    
    ''' <summary>
    ''' Single-argument overload. Passing an empty date skips the special-notice part.
    ''' </summary>
    Public Sub PopUp_WjBunryu(Chart As String)
        PopUp_WjBunryu(chart, "")
    End Sub

    ''' <summary>
    ''' Collects the chart's classification codes, removes those listed in the ignore list, and
    ''' optionally adds special notices for the date. The dialog opens only when at least one list
    ''' has entries.
    ''' </summary>
    Public Sub PopUp_WjBunryu(chart As String, ymd As String)
        If Trim(chart) = "" Then
            Exit Sub
        End If

        Dim cdList = modCommon.GetList_WjBunryu(chart) ' 상병리스트
        Dim ignoreList = Me.GetList_Ignore() ' 무시할리스트
        Dim ptWjList = New List(Of String) ' 보여줄 차트 상병 리스트
        Dim ptSpecialList As New List(Of String)

        '-- cdList 무시상병코드 제거
        For i As Integer = 0 To cdList.Count - 1
            Dim wjCode As String = cdList(i)
            ' The ignore test compares case-insensitively under the current culture.
            If Enumerable.Contains(ignoreList, wjCode, StringComparer.CurrentCultureIgnoreCase) = False Then
                ptWjList.Add(wjCode)
            Else
                Continue For
            End If
        Next

        '특수 부호
        If (Not String.IsNullOrEmpty(ymd) AndAlso _
            BaseListR.기타.Use자격확인환자알림) Then

            ' Notices are loaded only when a date is given and the Use자격확인환자알림 option is on.
            Dim msgList = NmsgdisRepository.GetList(chart, ymd)
            ' Each notice becomes "label  [start~end]", with both eight-digit dates formatted
            ' through the 0000-00-00 mask.
            ptSpecialList.AddRange(msgList.Select(Function(x) String.Format("{0}  [{1}~{2}]", pelnodexModCommon.CsText.GetNmsgDisIndex(x.Index, x.Specialkiho), sFormat(x.Symd, "0000-00-00"), sFormat(x.Eymd, "0000-00-00"))))
        End If

        ' If nothing is left to show, the method ends without creating the form.
        If (ptWjList.Count > 0) OrElse (ptSpecialList.Count > 0) Then
            Dim Wjf As New frmWjBunryu(ptWjList, ptSpecialList)
            Wjf.ShowDialog()
            Wjf.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reads the names to ignore from kt: rows with kita '1' whose codes fall strictly between
    ''' '6200' and '6300'. These are string comparisons, not numeric ones.
    ''' </summary>
    Private Function GetList_Ignore() As List(Of String)
        Dim tmpList As New List(Of String)

        Try
            ' The query has no parameters, and the list is built from trimmed kt_myung values.
            Dim iQuery As String = "SELECT kt_myung FROM kt 
                   WHERE kt_code > '6200'
                   AND kt_code < '6300' 
                   AND kt_kita = '1' "

            Dim reader = MyReader(myCon, iQuery, WSREC.DBDir)
            If reader.HasRows Then
                While (reader.Read())
                    tmpList.Add(Trim(reader.Item("kt_myung") & ""))
                End While
            End If
            reader.Close()
            reader.Dispose()

        Catch
            ' On any failure the entries read so far are returned, possibly none, so the caller's
            ' filtering still proceeds.
            Return tmpList
        End Try
        Return tmpList
    End Function

    ''' <summary>
    ''' Opens the reference-note form modelessly for one prescription line. myDel becomes the form's
    ''' delegate, which is how the form reports back. The function always returns True. The form is
    ''' shown only if firstSetting accepts the patient data.
    ''' </summary>
    Public Function chamgoAdd(Saup As String,
                              Weibgu As String,
                              Chart As String,
                              Yuhung As String,
                              Jinchal As String,
                              Ymd As String,
                              Symd As String,
                              Eymd As String,
                              ByRef myDel As System.Delegate,
                              spGubun As String,
                              ysCode As String,
                              jyDup As Integer,
                              ysMyung As String,
                              Optional chungData As Boolean = False,
                              Optional Hanbang As Boolean = False,
                              Optional spCode As String = "",
                              Optional spChamgo As String = "",
                              Optional prevRow As Integer = -1) As Boolean

        Dim cmgaddF As New frmChamgoAdd

        cmgaddF.spGubun = spGubun
        cmgaddF.ysCode = ysCode
        cmgaddF.jyDup = jyDup
        cmgaddF.ysMyung = ysMyung
        cmgaddF.prevRow = prevRow
        cmgaddF.myDelegate = myDel

        ' Show is modeless, so this method does not wait for the user.
        If cmgaddF.firstSetting(Saup, Weibgu, Chart, Yuhung, Jinchal, Ymd, Symd, Eymd, chungData, Hanbang, spCode, spChamgo) Then
            cmgaddF.Show()
        End If

        ' TopMost is set after Show, and it is set even when firstSetting failed and the form was
        ' never shown.
        cmgaddF.TopMost = True
        cmgaddF = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Returns the replacement diagnosis code for skCode. With no candidates it returns "". With
    ''' exactly one it returns that candidate without asking. With several it opens a picker and
    ''' returns the chosen code.
    ''' </summary>
    Public Function skChangeCodeSeek(skCode As String, Optional Hanbang As Boolean = False) As String

        skChangeCodeSeek = ""
        Dim Code As String = ""
        Dim tmpDt As DataTable = frmSkChangeSeek.GetDataTableSkChangeList(skCode, Hanbang)

        ' Branches on the number of candidate rows from GetDataTableSkChangeList.
        Select Case tmpDt.Rows.Count
            Case 0
                tmpDt.Dispose()
                Return ""

            ' A single candidate is taken directly, trimmed, and returned without showing the
            ' picker.
            Case 1
                skCode = Trim(tmpDt.Rows(0).Item("sk_code") & "")
                tmpDt.Dispose()
                Return skCode

            ' The picker is filled from the same table, and its skCode is returned after the modal
            ' dialog closes.
            Case Else

                Dim skChangeF As New frmSkChangeSeek

                skChangeF.ListLoad(tmpDt)
                skChangeF.ShowDialog()
                Code = skChangeF.skCode
                Return Code

        End Select

    End Function

    ''' <summary>
    ''' Shows the manual window, keeping a single instance. An open FrmManual is pointed at the new
    ''' path and activated. Otherwise a new one is created with the path and "0", and any error
    ''' while creating it is shown in a message box.
    ''' </summary>
    Public Sub ShowManual(fullpath As String)
        Dim manualF As Form = Application.OpenForms("FrmManual")

        If manualF Is Nothing Then
            Try
                Dim newManualF = New FrmManual(fullpath, "0")

                newManualF.Show()
                newManualF.Activate()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' For the reused window, myOpenChecked is set before fullpath, then the window is
            ' activated.
            Dim manualNewF = CType(manualF, FrmManual)
            manualNewF.myOpenChecked = True
            manualNewF.fullpath = fullpath
            manualNewF.Activate()
        End If
    End Sub


    ''' <summary>
    ''' The presenter is created for the view before the modeless Show. The method returns
    ''' immediately.
    ''' </summary>
    Public Sub ShowSpecialList()
        Dim view As New frmSpecialList
        Dim presenter As New SpecialListPresenter(view)
        view.Show()
    End Sub

    ''' <summary>
    ''' Opens the self-medication view modelessly. The controller receives the patient keys
    ''' (business, chart, date and visit type) when it is constructed.
    ''' </summary>
    Public Sub ShowSelfMed(saup As String, chart As String, ymd As String, weibgu As String)
        Dim view As New SelfMedView
        Dim controller = New SelfMedController(view, saup, chart, ymd, weibgu)

        view.Show()
    End Sub

    ''' <summary>
    ''' Keeps a single FrmAddtionalService window. If one is open it is only activated, so the cUsrR
    ''' of a reused window is not refreshed with mUsrR.
    ''' </summary>
    Public Sub ShowAdditionalService(mUsrR As userRecord)
        ' 수가관련사항(굿닥부가서비스) ShowAdditionalService
        Dim appskinF As Form = Application.OpenForms("FrmAddtionalService")
        If appskinF Is Nothing Then
            Try
                Dim appskinNewF = New FrmAddtionalService
                appskinNewF.cUsrR = mUsrR
                appskinNewF.Show()
                appskinNewF.Activate()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Dim appskinNewF As FrmAddtionalService = appskinF
            appskinNewF.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Shows drug information for syCode. First it makes sure the embedded browser files and
    ''' runtime are installed. Then WSREC.Setup111 picks the window: "1" and "2" reuse or open their
    ''' own forms, "3" loads a web page with a stored key, and any other value chooses between
    ''' frmMediInfo and FrmKims from a client setup flag.
    ''' </summary>
    Async Function MediInfo(wSuRec As SuRec, Connection As MySqlConnection, syCode As String, Optional tappPath As String = "", Optional yKiho As String = "") As Task
        '최초 IE체크후 설치과정을거진다.
        Call CsChromiumWebBrowser.FileDownload()
        ' The install progress is awaited only when the base list has no "cef설치유무" entry for this
        ' machine, so later calls skip it.
        If Not clsBaseList.Exists("cef설치유무", Environment.MachineName) Then
            Await frmprogress.ShowVCRedistInstallProgressAsync(True)
        End If

        APPPATH = Trim(tappPath)
        If Trim(APPPATH) = "" Then APPPATH = Application.StartupPath

        ' Each case either reuses an open window and refreshes it, or creates and shows a new one.
        Select Case Trim(WSREC.Setup111)

            Case "1"
                Dim kimsF As frmKimsApi = Application.OpenForms("frmKimsApi")
                Dim IsOpen = kimsF IsNot Nothing
                If Not IsOpen Then kimsF = New frmKimsApi

                If IsOpen Then
                    kimsF.Activate()
                    kimsF.SearchDrugInfoWeb(syCode, yKiho)
                Else
                    kimsF.Activate()
                    kimsF.SearchDrugInfoWeb(syCode, yKiho)
                    kimsF.Show()
                End If

            Case "2"
                ' A new instance is built before the OpenForms scan, and it is replaced when a
                ' window with the same Name is already open.
                Dim drugInfoForm As New frmDruginfo의약품정보조회
                Dim IsOpen = False
                For Each item In Application.OpenForms
                    If item.Name = "frmDruginfo의약품정보조회" Then
                        drugInfoForm = CType(item, frmDruginfo의약품정보조회)
                        IsOpen = True
                        Exit For
                    End If
                Next

                With drugInfoForm
                    .Yoyangkiho = yKiho
                    .ycode = syCode
                    If IsOpen Then
                        .DrugInfo()
                        .Activate()
                    Else
                        .FirstSetting() '21.11.02. 최초 창열때마다 세팅후 오픈하도록 수정
                        .Show()
                        .Activate()
                    End If
                End With

            Case "3"
                ' The key is fetched asynchronously. A blank key shows a message and ends the
                ' method before any window opens.
                Dim MyKey As String = Await BaseListData.CsMedi.GetKey()
                If String.IsNullOrWhiteSpace(MyKey) Then
                    Msg("약품정보 키가 설정되지 않았습니다. 관라자설정에 인증키를 등록해주세요..!!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, "")
                    Return
                End If
                ' The URL carries the drug code in the path and the key in the query string.
                ' autoPrint is left at its default of False, so ShowCsMedi reuses an open window.
                ShowCsMedi($"https://medilink.example/drug-information/{syCode}?key={MyKey}",, "MediLink 의약품정보조회")

            ' The third character of client setup item 84 decides the window: "2" opens
            ' frmMediInfo, and any other value opens FrmKims.
            Case Else
                '20230717 KIMSQUERY 정보 있을시 보여주기
                If Trim(Mid(clientSetupRead("0002", "84"), 3, 1)) = "2" Then

                    Dim mediInfoF = New frmMediInfo()
                    Dim IsOpen = False
                    For Each item In Application.OpenForms
                        If item.Name = "frmMediInfo" Then
                            mediInfoF = CType(item, frmMediInfo)
                            IsOpen = True
                            Exit For
                        End If
                    Next

                    With mediInfoF
                        .Ycode = syCode
                        .cSetup84 = clientSetupRead("0002", "84")
                        .cSetup85 = clientSetupRead("0002", "85")
                        .cSetup86 = clientSetupRead("0002", "86")
                        If IsOpen Then
                            ' An already open window is refreshed according to the same setup
                            ' character, either DrugMediInfo or KimsMediInfo(True). A new window
                            ' is only shown.
                            If Trim(Mid(.cSetup84, 3, 1)) = "2" Then
                                .DrugMediInfo()
                            Else
                                .KimsMediInfo(True)
                            End If
                            .Activate()
                        Else
                            .Show()
                        End If
                    End With

                Else

                    ' A KimsController is created on every call, for a new or a reused window.
                    ' Only the reused window gets NavigateReload.
                    Dim formKims As FrmKims = Application.OpenForms("FrmKims")

                    Dim isOpend = formKims IsNot Nothing
                    If Not isOpend Then
                        formKims = New FrmKims
                    End If
                    Dim newCon = New KimsController(formKims, syCode)

                    ' A reused form is activated and reloaded. A new one only needs Show.
                    If isOpend Then
                        formKims.Activate()
                        newCon.NavigateReload()
                    Else
                        formKims.Show()
                    End If
                End If
        End Select
    End Function

    ''' <summary>
    ''' Shows patient medication guidance through the provider chosen by WSREC.Setup111. It runs the
    ''' same browser install check as MediInfo and then hands off to the matching Show helper.
    ''' </summary>
    Async Function patientMedicineGuide(wSuRec As SuRec, patStr As String, medStr As String, Optional tappPath As String = "", Optional autoPrint As Boolean = False) As Task
        ' With Setup111 "2" and notDrugInfo set, the method returns before the install check, so
        ' nothing is downloaded.
        If WSREC.Setup111 = "2" AndAlso WSREC.notDrugInfo Then Return
        '최초 IE체크후 설치과정을거진다.
        Call CsChromiumWebBrowser.FileDownload()
        If Not clsBaseList.Exists("cef설치유무", Environment.MachineName) Then
            Await frmprogress.ShowVCRedistInstallProgressAsync(True)
        End If

        APPPATH = Trim(tappPath)
        If Trim(APPPATH) = "" Then APPPATH = Application.StartupPath
        Try
            ' Values of Setup111 other than "1", "2" and "3" do nothing. Any exception from the
            ' helpers is caught and dropped here.
            Select Case Trim(WSREC.Setup111)
                Case "1"
                    ShowKimsInfo(patStr)
                Case "2"
                    ShowDrugInfo(patStr, medStr, autoPrint)
                Case "3"
                    ' patStr is appended as the data query value. autoPrint and the caption are
                    ' passed through to ShowCsMedi.
                    ShowCsMedi($"https://medilink.example/counseling?data={patStr}", autoPrint, "MediLink 복약지도")
            End Select
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Opens url with patStr appended through the SeleniumManager instance returned by GetInstance
    ''' for that address.
    ''' </summary>
    Private Async Function ShowCsMediWithSelenium(url As String, patStr As String, Optional autoPrint As Boolean = False) As Task
        Dim senManager As SeleniumManager = SeleniumManager.GetInstance($"{url}{patStr}", False)


        ' With a live driver session, the browser navigates to the address and ExecuteScript runs.
        ' Otherwise Run_AppMode is awaited to start a new browser.
        If senManager.Driver IsNot Nothing AndAlso CType(senManager.Driver, OpenQA.Selenium.WebDriver).SessionId IsNot Nothing Then
            CType(senManager.Driver, OpenQA.Selenium.WebDriver).Navigate().GoToUrl($"{url}{patStr}")
            senManager.ExecuteScript()
        Else
            Await senManager.Run_AppMode()
        End If

    End Function

End Class
