Imports pelnodexModComRecord
Imports pelnodexModComSpread
Imports pelnodexVarSetup

''' <summary>
''' Connects a classification view to patient data: the constructor registers itself with the view,
''' fills the classification combo box from Classification.GetBases, then runs a first search.
''' Search reloads the cached patient list, and SearchClassification filters that cache by the
''' view's selected classification before passing the result to LoadList. Print and SaveExcel hand a
''' spread control to shared print and export helpers with fixed titles.
''' </summary>
Public Class ClassificationController
    Private ReadOnly _view As IClassification
    Private ReadOnly _mUsrR As clsVarSetup.userRecord
    Private _patients As List(Of ClassificationPatient)
    Private Sub AddComboBox()
        Dim bss = Classification.GetBases()
        _view.AddComboBoxOfClassification(bss)
    End Sub
    ''' <summary>
    ''' SetController runs before AddComboBox and Search, so the view already holds this controller
    ''' when its combo box and list are filled.
    ''' </summary>
    Public Sub New(view As IClassification, mUsrR As clsVarSetup.userRecord)
        _view = view
        _mUsrR = mUsrR
        _view.SetController(Me)
        AddComboBox()
        Search()
    End Sub

    ''' <summary>
    ''' Reloads all patients; SearchClassification then filters that cached list without querying
    ''' again.
    ''' </summary>
    Friend Sub Search()
        _patients = ClassificationPatient.GetPatients()
        SearchClassification()
    End Sub

    Friend Sub SearchClassification()
        Dim patients As List(Of ClassificationPatient)

        ' An empty selection means no filter, so every cached patient is shown.
        If _view.Classification <> "" Then
            ' Patients whose Classifications is Nothing are left out.
            patients = _patients?.FindAll(Function(x) x.Classifications?.Contains(_view.Classification))
        Else
            ' A copy, so the view gets a list separate from the cache.
            patients = New List(Of ClassificationPatient)(_patients)
        End If

        _view.LoadList(patients)
    End Sub

    ''' <summary>
    ''' Prints only the spread's active sheet, with headers shown.
    ''' </summary>
    Friend Sub Print(spread As FarPoint.Win.Spread.FpSpread)
        clsSpreadPrint.EasyPrint(spread, spread.ActiveSheetIndex,
                                 "환 자 분 류 리 스 트", "", "", "",
                                 FarPoint.Win.Spread.PrintOrientation.Auto,
                                 FarPoint.Win.Spread.PrintHeader.Show,
                                 FarPoint.Win.Spread.PrintHeader.Show,
                                 False, False)
    End Sub

    Friend Sub SaveExcel(spread As FarPoint.Win.Spread.FpSpread)
        modComSpread.SaveExcel("환자분류리스트", spread, True)
    End Sub
End Class
