/*
 * Checks in xUnit facts how the report launchers' selection controls turn user choices into report
 * input. The facts build a two-row checked list of Guid codes, read a risk indicator launcher's
 * criteria DataSet, and drive the criteria grid and the condition editor inside shown forms. Tests
 * that build controls call Display.Ensure before creating them. The last fact replaces the static
 * ReportElement.m_Elements and sets it back to null in a finally block, so the gender-only list
 * does not reach other tests.
 */
using System;
using System.Data;
using System.Windows.Forms;
using HiTrack_4_Reports;
using HiTrack_4_Reports.Reports;
using HiTrack_4_Win_PL.Controls;
using HiTrack_4_Win_PL.Controls.ReportCondition;
using HiTrack_4_Win_PL.Forms;
using Xunit;

namespace WinPL.Tests
{
    /// <summary>
    /// The report launchers' pick lists (facilities, results, stages...) become the SQL
    /// condition the report procedures receive: the ticked items' codes, in a list.
    /// </summary>
    public class WhereClauseTests
    {
        /// <summary>
        /// Fixed Guids make the expected clauses exact: concatenating one into a string gives its
        /// hyphenated text, such as 22222222-2222-2222-2222-222222222222.
        /// </summary>
        private static readonly Guid first = new Guid("11111111-1111-1111-1111-111111111111");
        private static readonly Guid second = new Guid("22222222-2222-2222-2222-222222222222");

        /// <summary>
        /// Rows are added in order, so item 0 carries the first code and item 1 the second;
        /// ticks[i] sets item i, and items past the end of ticks are left as bound.
        /// </summary>
        private static DataBoundCheckedListBox List(params bool[] ticks)
        {
            Display.Ensure();
            DataTable t = new DataTable();
            t.Columns.Add("code", typeof(Guid));
            t.Columns.Add("description");
            t.Rows.Add(first, "North");
            t.Rows.Add(second, "South");
            DataBoundCheckedListBox list = new DataBoundCheckedListBox();
            list.DisplayMember = "description";
            list.ValueMember = "code";
            list.DataSource = t;
            // The ticks are applied only after binding, once the items exist.
            list.BindData(DataBoundCheckedListBox.CheckingLogic.External);
            for (int i = 0; i < ticks.Length; i++)
                list.SetItemChecked(i, ticks[i]);
            return list;
        }

        [Fact]
        public void TickedItemsBecomeAnInList()
        {
            // Ticks (false, true) leave only the second code, giving facility_id in
            // ('22222222-...').
            Assert.Equal("facility_id in ('" + second + "')", List(false, true).GenerateWhereClause("facility_id"));
        }

        // Nothing ticked selects nothing, rather than everything.
        [Fact]
        public void NothingTickedMatchesNoRow()
        {
            // In SQL a comparison with NULL is never true, so this condition excludes every row.
            Assert.Equal("facility_id in (NULL)", List(false, false).GenerateWhereClause("facility_id"));
        }

        // Risk Indicator, "Include Only Children with" and a box ticked: the criteria name it.
        [Fact]
        public void TheTickedRiskIndicatorIsNamedInTheCriteria()
        {
            BabyScreenTests.OpenBaby();
            using (ReportLauncherRiskIndicator launcher = new ReportLauncherRiskIndicator())
            {
                ((RadioButton)SettingsScreenTests.Field(launcher, "radioBtnIncludeSpecific")).Checked = true;
                DataBoundCheckedListBox list = (DataBoundCheckedListBox)SettingsScreenTests.Field(launcher, "ddlRiskIndicator");
                list.SetItemChecked(0, true);
                DataSet criteria = launcher.criteria();
                // The criteria table is filtered by criteriaName, and the first match's value must
                // equal the ticked item's display text.
                Assert.Equal(list.TextContents[0], criteria.Tables["criteria"].Select("criteriaName = 'Include Only Children with:'")[0]["criteriaValue"]);
            }
        }

        // The Advanced Selection Criteria grid: clicked while empty and left for the dates, then
        // given two conditions (the second current), then emptied by deleting them.
        [Fact]
        public void TheEmptyCriteriaGridIsLeftAndTakesConditions()
        {
            Display.Ensure();
            using (Form launcher = new Form())
            {
                ReportExtraConditionGrid criteria = new ReportExtraConditionGrid();
                TextBox dates = new TextBox();
                launcher.Controls.Add(criteria);
                launcher.Controls.Add(dates);
                launcher.Show();
                DataGrid grid = (DataGrid)criteria.Controls["dgConditions"];
                // Focusing the empty grid and then the text box exercises leaving the grid while
                // it has no rows.
                grid.Focus();
                dates.Focus();
                foreach (string gender in new[] { "M", "F" })
                {
                    FilterCondition condition = new FilterCondition();
                    FilterElement element = new FilterElement("Gender", "gender", FilterType.StringFilter);
                    element.OperatorText = "Equals";
                    element.OperatorValue = "=";
                    element.Value1 = gender;
                    condition.arrFilterElements.Add(element);
                    criteria.refreshGrid("new", condition);
                }
                // Each "new" refresh adds a row, and the second one added is current at index 1.
                Assert.Equal(1, grid.CurrentRowIndex);
                // Two "edit" refreshes with empty conditions remove both rows, which leaves the
                // table empty.
                criteria.refreshGrid("edit", new FilterCondition());
                criteria.refreshGrid("edit", new FilterCondition());
                grid.Focus();
                dates.Focus();
                Assert.Equal(0, criteria.AdvancedCriteriaData.Rows.Count);
            }
        }

        // A second Advanced Selection Criteria condition: its field takes the first operator, as
        // the first condition's did.
        [Fact]
        public void ASecondConditionTakesTheFieldsOperator()
        {
            Display.Ensure();
            // The editor's field list is limited to the gender element for this test only.
            ReportElement.m_Elements = new System.Collections.ArrayList { ReportFilterElement.Gender_element() };
            try
            {
                using (Form launcher = new Form())
                {
                    ReportExtraCondition editor = new ReportExtraCondition();
                    launcher.Controls.Add(editor);
                    launcher.Show();
                    HiTrack_4_Reports.IReport report = null;
                    // The report is passed by reference as null.
                    editor.initializeVariables(ref report);
                    ReportElement row = (ReportElement)editor.Controls["ReportElement1"];
                    // Each pass starts a new condition and chooses the field at index 1 in
                    // ddlElements, so the same field is picked twice.
                    foreach (string condition in new[] { "first", "second" })
                    {
                        editor.setup("new", null);
                        ((ComboBox)row.Controls["ddlElements"]).SelectedIndex = 1;
                    }
                    // After the second pass, the row's element must still carry the "=" operator.
                    Assert.Equal("=", row.Element.OperatorValue);
                }
            }
            finally
            {
                // m_Elements is set to null even if the test fails, so the one-element list does
                // not outlive this fact.
                ReportElement.m_Elements = null;
            }
        }
    }
}
