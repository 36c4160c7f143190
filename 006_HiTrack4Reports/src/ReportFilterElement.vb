' Factory functions that each build one FilterElement for the report filter list. Going by how the
' arguments are used, each gets a display name, a SQL expression matched against the report views,
' a filter type, and for choice filters a DataSet plus the table, text column and value column
' that make up the choices. Choice lists come from ReportDataSet, either read with the given
' connection string or built in memory. Date, numeric and most string filters pass Nothing and
' empty names. IReport.SetUpCriteria calls these in a fixed order, then calls
' custom_field_category_element once for each custom field.
Imports HiTrack_4_Reports.Reports

Public Module ReportFilterElement

    ''' <summary>
    ''' Assigning to the function name has the same result as the Return used in the other
    ''' functions.
    ''' </summary>
    Public Function baby_birthdate_element() As FilterElement
        baby_birthdate_element = New FilterElement("Baby Birthdate", _
                    "vwBabyFullForFacility.birth_datetime", _
                    FilterType.DateFilter, _
                    Nothing, _
                    "", "", "")
    End Function

    Public Function inp_date_element() As FilterElement
        Return New FilterElement("Inpatient Screening Date", _
                    "vwBabyScreenedAtFacilityOrGroup.stage1_l_testdate", _
                    FilterType.DateFilter, _
                    Nothing, _
                    "", "", "")
    End Function

    Public Function outp_date_element() As FilterElement
        Return New FilterElement("Outpatient Screening Date", _
                    "vwBabyScreenedAtFacilityOrGroup.stage2_l_testdate", _
                    FilterType.DateFilter, _
                    Nothing, _
                    "", "", "")
    End Function

    Public Function enter_date_element() As FilterElement
        Return New FilterElement("Enter Date", _
                    "vwBabyFullForFacility.entered_on", _
                    FilterType.DateFilter, _
                    Nothing, _
                    "", "", "")
    End Function
    Public Function change_date_element() As FilterElement
        Return New FilterElement("Change Date", _
                    "vwBabyFullForFacility.change_datetime", _
                    FilterType.DateFilter, _
                    Nothing, _
                    "", "", "")
    End Function

    ''' <summary>
    ''' The facility list has "*" rows already marked deleted; choices show party_name and match id
    ''' against birthing_facility_id.
    ''' </summary>
    Public Function birth_facility_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Birth Facility", _
                    "vwBabyFullForFacility.birthing_facility_id", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.FacilityDataSet(conn, "birth_facility"), _
                    "birth_facility", "party_name", "id")
    End Function

    ''' <summary>
    ''' Uses the same facility list as the birth facility filter, but under its own table name and
    ''' matched against responsible_facility.
    ''' </summary>
    Public Function resp_facility_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Responsible Facility", _
                    "vwBabyFullForFacility.responsible_facility", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.FacilityDataSet(conn, "resp_facility"), _
                    "resp_facility", "party_name", "id")
    End Function

    ''' <summary>
    ''' Nursery choices show description and match id against nursery_level_code; entries starting
    ''' with "*" are hidden by NurseryDataSet.
    ''' </summary>
    Public Function nursery_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Nursery", _
                    "vwBabyFullForFacility.nursery_level_code", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.NurseryDataSet(conn, "nursery"), _
                    "nursery", "description", "id")
    End Function

    ''' <summary>
    ''' The expression is a correlated subquery that returns one classification code for the current
    ''' baby at one stage. The same stage id goes to ClassificationDataSet, so the choice codes come
    ''' from the same set the subquery can return.
    ''' </summary>
    Public Function inp_result_element(ByVal conn As String) As FilterElement
        inp_result_element = New FilterElement("Inpatient Head Result", _
                    " (select top 1 baby_classification.classf_code from baby_classification inner join classification_is_for_stage on baby_classification.classf_code = classification_is_for_stage.classf_code where baby_id=vwBabyFullForFacility.id and stage_code='BBBBBBBB-FA1C-4398-9230-045D3CE59643') ", FilterType.ChoiceFilter, _
                        ReportDataSet.ClassificationDataSet(conn, "inp_result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")), "inp_result", "label", "code")
    End Function

    ''' <summary>
    ''' Reuses the table name "inp_result", which is harmless because each call builds its own
    ''' DataSet. The stage id in the subquery and in the choice list must stay equal.
    ''' </summary>
    Public Function outp_result_element(ByVal conn As String) As FilterElement
        outp_result_element = New FilterElement("Outpatient Head Result", _
                                " (select top 1 baby_classification.classf_code from baby_classification inner join classification_is_for_stage on baby_classification.classf_code = classification_is_for_stage.classf_code where baby_id=vwBabyFullForFacility.id and stage_code='BBBBBBBB-FA1C-4398-9230-045D3CE59652') ", FilterType.ChoiceFilter, _
                                    ReportDataSet.ClassificationDataSet(conn, "inp_result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")), "inp_result", "label", "code")
    End Function

    ''' <summary>
    ''' Same pattern as the inpatient result, for another stage id that appears in both the subquery
    ''' and the choice list.
    ''' </summary>
    Public Function eval_result_element(ByVal conn As String) As FilterElement
        eval_result_element = New FilterElement("Evaluation Head Result", _
                                " (select top 1 baby_classification.classf_code from baby_classification inner join classification_is_for_stage on baby_classification.classf_code = classification_is_for_stage.classf_code where baby_id=vwBabyFullForFacility.id and stage_code='BBBBBBBB-FA1C-4398-9230-045D3CE59655') ", FilterType.ChoiceFilter, _
                        ReportDataSet.ClassificationDataSet(conn, "inp_result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59655")), "inp_result", "label", "code")

    End Function

    ''' <summary>
    ''' Same pattern again; changing the stage id in only one of the two places would offer codes
    ''' that the subquery never returns.
    ''' </summary>
    Public Function EI_result_element(ByVal conn As String) As FilterElement
        EI_result_element = New FilterElement("Intervention Head Result", _
                        " (select top 1 baby_classification.classf_code from baby_classification inner join classification_is_for_stage on baby_classification.classf_code = classification_is_for_stage.classf_code where baby_id=vwBabyFullForFacility.id and stage_code='BBBBBBBB-FA1C-4398-9230-045D3CE59665') ", FilterType.ChoiceFilter, _
                            ReportDataSet.ClassificationDataSet(conn, "inp_result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59665")), "inp_result", "label", "code")
    End Function

    ''' <summary>
    ''' Same correlated-subquery pattern, for the vision stage id.
    ''' </summary>
    Public Function Vision_result_element(ByVal conn As String) As FilterElement
        Vision_result_element = New FilterElement("Vision Result", _
                   " (select top 1 baby_classification.classf_code from baby_classification inner join classification_is_for_stage on baby_classification.classf_code = classification_is_for_stage.classf_code where baby_id=vwBabyFullForFacility.id and stage_code='BBBBBBBB-FA1C-4398-9230-045D3CE59666') ", FilterType.ChoiceFilter, _
                   ReportDataSet.ClassificationDataSet(conn, "inp_result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59666")), "inp_result", "label", "code")
    End Function
    ''' <summary>
    ''' The subquery takes the result of the baby's latest lab test by test_date, counting only
    ''' events of type 'L'. The choices are the test results linked to the given stage through
    ''' TestResultDataSet.
    ''' </summary>
    Public Function Lab_Result_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Lab Result", _
                        " (select top 1 test.result from event inner join test on test.event_id = event.id where baby_id=vwBabyFullForFacility.id and event_type='L' order by test.test_date desc) ", FilterType.ChoiceFilter, _
                        ReportDataSet.TestResultDataSet(conn, "result", New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59676")), "result", "description", "code")
    End Function

    ''' <summary>
    ''' Choices show description and match code against baby_state.
    ''' </summary>
    Public Function state_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Baby State", _
                    "dbo.vwBabyFullForFacility.baby_state", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.stateDataSet(conn, "baby_state"), _
                    "baby_state", "description", "code")
    End Function

    ''' <summary>
    ''' Choices show description and match code against baby_ehdi_stage.
    ''' </summary>
    Public Function EHDIStage_element(ByVal conn As String) As FilterElement
        Return New FilterElement("Baby EHDI Stage", _
                    "dbo.vwBabyFullForFacility.baby_ehdi_stage", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.EHDIStageDataSet(conn, "baby_EHDIStage"), _
                    "baby_EHDIStage", "description", "code")
    End Function

    ''' <summary>
    ''' Uses the in-memory M/F table, so the stored gender values are compared with M or F.
    ''' </summary>
    Public Function Gender_element() As FilterElement
        Return New FilterElement("Gender", _
                    "dbo.vwBabyFullForFacility.gender", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.GenderDataSet("gender", "name", "value"), _
                    "gender", "name", "value")
    End Function

    ''' <summary>
    ''' A numeric filter on the weight column; the label gives the unit as grams.
    ''' </summary>
    Public Function birth_weight_element() As FilterElement
        Return New FilterElement("Birth Weight (gram)", _
             "dbo.vwBabyFullForFacility.weight", FilterType.NumericFilter, _
                          Nothing, _
                          "", "", "")
    End Function

    Public Function brn_element() As FilterElement

        ' Free-text filter on the brn column.
        Return New FilterElement("Alternate ID", _
                     "dbo.vwBabyFullForFacility.brn", FilterType.StringFilter, _
                          Nothing, _
                          "", "", "")
    End Function

    ''' <summary>
    ''' The choices are not queried here; they are whatever DataSet the caller passes, and a PCP
    ''' table with FullName and id is expected. The expression calls a database function on the baby
    ''' id to get the physician id to compare.
    ''' </summary>
    Public Function physician_element(ByVal conn As String, ByVal facility_id As Guid, ByVal PhysicianDataSet As DataSet) As FilterElement
        Return New FilterElement("Physician", _
                "dbo.funcGetPhysicianID(vwBabyFullForFacility.id)", _
                FilterType.ChoiceFilter, _
                PhysicianDataSet, _
                "PCP", "FullName", "id")
    End Function


    ''' <summary>
    ''' The expression is empty; only the choice list is filled, from the risk indicators for
    ''' facility_id, showing label and matching id.
    ''' </summary>
    Public Function risk_indicator_element(ByVal conn As String, ByVal facility_id As Guid) As FilterElement
        Return New FilterElement("Risk Indicator", _
                    "", _
                    FilterType.ChoiceFilter, _
                    ReportDataSet.riskIndicatorDataSet(conn, facility_id, "risk_indicator"), _
                    "risk_indicator", "label", "id")
    End Function

    ''' <summary>
    ''' Free-text filter on the value column of the baby notes view.
    ''' </summary>
    Public Function baby_notes_element() As FilterElement
        Return New FilterElement("Baby Notes", _
                    "vwBabyNotes.value", _
                    FilterType.StringFilter, _
                    Nothing, _
                    "", "", "")

    End Function

    ''' <summary>
    ''' Free-text filter on the value column of the other-risks view.
    ''' </summary>
    Public Function others_risk_element() As FilterElement
        Return New FilterElement("Other Risk Indicator", _
                    "vwOtherRisks.value", _
                    FilterType.StringFilter, _
                    Nothing, _
                    "", "", "")

    End Function

    ''' <summary>
    ''' An exists-style filter whose condition compares the basket's ht_user_id with the literal
    ''' marker text ##userid.
    ''' </summary>
    Public Function baby_basket_element() As FilterElement
        Return New FilterElement("In Baby Basket", _
                    "baby_basket.ht_user_id = '##userid'", _
                    FilterType.ExistsInSubqueryFilter, _
                    Nothing, _
                    "", "", "")

    End Function

    ''' <summary>
    ''' Another exists-style filter keyed on the baby's id.
    ''' </summary>
    Public Function cdc_initial_dx_element() As FilterElement
        Return New FilterElement("CDC Initial Dx is Different", _
                   "vwBabyFullForFacility.id", _
                   FilterType.ExistsInSubqueryFilter, _
                   Nothing, _
                   "", "", "")

    End Function

    ''' <summary>
    ''' Builds a custom-field filter with an empty SQL expression. A blank list gives a free-text
    ''' filter; otherwise the comma-separated list becomes choices.
    ''' </summary>
    Public Function custom_field_category_element(ByVal CategoryName As String, _
                                                  ByVal CategoryID As Guid, _
                                                  ByVal PossibleValues As String) As FilterElement
        Dim objectPossibleValues As String()
        Dim possibleValue As String
        Dim possibleValuesDS As DataSet
        Dim row As DataRow
        Dim i As Integer

        ' PossibleValues must not be Nothing, since Trim is called on it; SetUpCriteria turns null
        ' values into an empty string before calling.
        If PossibleValues.Trim = String.Empty Then
            Return New FilterElement(CategoryName, _
                "", _
                FilterType.StringFilter, _
                Nothing, _
                "", "", "")
        Else
            possibleValuesDS = New DataSet
            possibleValuesDS.Tables.Add(New DataTable("PossibleChoices"))

            ' The same trimmed text is stored in both columns, so the shown value and the matched
            ' id are always identical.
            possibleValuesDS.Tables(0).Columns.Add("value", System.Type.GetType("System.String"))
            possibleValuesDS.Tables(0).Columns.Add("id", System.Type.GetType("System.String"))

            ' For example, "Red, Green ,Blue" splits into three parts, which become the rows Red,
            ' Green and Blue after Trim. ",," gives empty-string rows, and repeated values become
            ' duplicate rows, since the table has no key.
            objectPossibleValues = PossibleValues.Split(","c)

            For i = 0 To objectPossibleValues.Length - 1
                possibleValue = objectPossibleValues(i)
                row = possibleValuesDS.Tables(0).NewRow
                row("value") = possibleValue.Trim
                row("id") = possibleValue.Trim
                possibleValuesDS.Tables(0).Rows.Add(row)
            Next

            ' The table name "PossibleChoices" and the column names must match the table built
            ' above, or the choice list will not bind.
            Return New FilterElement(CategoryName, _
                String.Empty, _
                FilterType.ChoiceFilter, _
                possibleValuesDS, _
                "PossibleChoices", "value", "id")
        End If

    End Function

    ''' <summary>
    ''' Free-text filter on a bare PC_last_name column, with no view prefix.
    ''' </summary>
    Public Function PC_name_element() As FilterElement
        Return New FilterElement("Primary Contact Last Name", "PC_last_name", FilterType.StringFilter, Nothing, _
                "", "", "")
    End Function

End Module
