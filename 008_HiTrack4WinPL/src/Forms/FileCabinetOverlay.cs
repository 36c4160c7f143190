using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;
using HiTrack_4_Win_PL.Common;
using HiTrack_4_Win_PL.Controls;
using System.Collections;

namespace HiTrack_4_Win_PL.Forms
{
    /// <summary>
    /// Borderless pop-up form that builds one FileCabinetOverlayRow per case-state folder from the
    /// procStateSelect table and sizes its own height to the rows it adds.
    /// </summary>
    public class FileCabinetOverlay : System.Windows.Forms.Form
    {
        /// <summary>
        /// Rows in the order they were added; RefreshFileCabinetOverlay updates counts by position,
        /// so this order must match the table order used in InitializeFileCabinetOverlay.
        /// </summary>
        private System.Collections.ArrayList fcoInternalRows;
        private FileCabinetOverlayTypes fcoInternalType;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
     
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components = null;

        private void InitializeComponent()
        {
            this.SuspendLayout();
            // 
            // FileCabinetOverlay
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.Control;
            this.ClientSize = new System.Drawing.Size(440, 200);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "FileCabinetOverlay";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
            this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
            this.Text = "FileCabinetOverlay";
            this.Paint += new System.Windows.Forms.PaintEventHandler(this.FileCabinetOverlay_Paint);
            this.ResumeLayout(false);

        }

        public FileCabinetOverlay()
        {
            InitializeComponent();
            this.BackColor = Color.FromArgb(218, 222, 227);
            this.Deactivate += new EventHandler(FileCabinetOverlay_Deactivate);
        }

        /// <summary>
        /// Hiding on deactivate makes a click anywhere outside the overlay close it without
        /// touching other open forms; the form is hidden, not disposed, so it can be re-initialized
        /// and shown again.
        /// </summary>
        private void FileCabinetOverlay_Deactivate(object sender, EventArgs e)
        {
            // Changed the way Action Needed works. If you click somewhere in the window otehr than the File cabinet then it should close it and not really 
            // mess with any currently open forms.
            Visible = false;  
        }

        /// <summary>
        /// Must run before RefreshFileCabinetOverlay. It removes every existing child control and
        /// row, so switching Type rebuilds the layout from scratch.
        /// </summary>
        public void InitializeFileCabinetOverlay(FileCabinetOverlayTypes Type, ref DataSet StateTreeViewDataSet)
        {
            //A call to this function must occur before the overlay is used. It clears out any rows that might already exist and prepares the overlay
            //to be based off of Type. This way if a user switches the overlay and then goes back to the Action Needed all the information will be fresh and accurately sized.
            if (fcoInternalRows != null)
                fcoInternalRows.Clear();
            Controls.Clear();

            //Need an ArrayList that we can use to modify the baby count we display next to AN at runtime
            fcoInternalRows = new System.Collections.ArrayList();

            //Get the type of overlay that we are going to be showing when we finish drawing our rows:
            fcoInternalType = Type;

            // An empty or missing data set leaves the overlay with no rows, and a later refresh
            // will then report that it was called before initialization.
            if ((StateTreeViewDataSet == null) || (StateTreeViewDataSet.Tables.Count == 0) || (StateTreeViewDataSet.Tables["procStateSelect"].Rows.Count == 0))
                return;

            int dsAwaitingOutcomeIndex = 0;
            int dsAccountForBabiesRow = 0;
            int loopIndex;
            int rowsCount;

            int rowStartPosition = 0;
            int verticalOffset = 0;
            string formToOpen = string.Empty;
            
            long ANBabyTotal=0;

            rowsCount = StateTreeViewDataSet.Tables["procStateSelect"].Rows.Count;

            if(rowsCount == 0)
            {
                MessageBox.Show("An unexpected error occurred: procStateSelect table is empty!", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }

            Guid awaitingOutcomeStateGuid = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59642");  //Awaiting Outcome
            Guid dispositionStateGuid = new Guid("AD105D1A-B10F-ACE0-0000-000000000006");  //Disposition (changed to Account for Babies)

            // The last row is never compared. If a GUID is not found, its index stays 0 and the
            // layout below is built from row 0.
            for(loopIndex = 0; loopIndex<(rowsCount - 1); loopIndex++)  //Don't check the last one, cause we KNOW that it isn't what we're looking for.
            {
                // str_code must parse as a GUID; any other text throws a FormatException here.
                if (new Guid(StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex]["str_code"].ToString()) == awaitingOutcomeStateGuid)
                    dsAwaitingOutcomeIndex = loopIndex;

                if (new Guid(StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex]["str_code"].ToString()) == dispositionStateGuid)
                    dsAccountForBabiesRow = loopIndex;
            }

            //***************************
            int StartY = 3;   //This is the starting Y offset for the first row ( to push it down from the top of the window )
            //***************************

            //Start the height out at 0
            verticalOffset = 0;

            // ActionNeeded lists rows from Awaiting Outcome up to, but not including, the row just
            // before Account for Babies. All lists rows from Account for Babies to the end of the
            // table.
            if (Type == FileCabinetOverlayTypes.ActionNeeded)
            {
                loopIndex = dsAwaitingOutcomeIndex;
                rowStartPosition = dsAccountForBabiesRow-1;
            }
            else  //if type == All then the row of the state list that we ant to look at 
            {
                loopIndex = dsAccountForBabiesRow;
                rowStartPosition = rowsCount;
                verticalOffset = 10;
            }
            
            DataRow dataRow;

            long babyCount = -1;
            string formToOpenTemp=string.Empty;
            if (Type == FileCabinetOverlayTypes.ActionNeeded)
            {
                // The header uses the row just before Awaiting Outcome. With the index still 0
                // (not found, or found at row 0) this reads Rows[-1] and throws.
                dataRow = StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex-1];   
                
                formToOpenTemp = dataRow["str_code"].ToString() + "," + dataRow["description"].ToString();
                // Convert.ToInt32 throws on a DBNull BabyCount, so ActionNeeded rows need a value
                // in that column.
                babyCount = Convert.ToInt32(dataRow["BabyCount"]);   

                AddHeaderFolder("* All " + dataRow["description"].ToString(), formToOpenTemp, StartY, babyCount, CommonFunctions.NullValueString(ref dataRow, "folder_description"), FileCabinetOverlayRowIcon.OpenFolder);
                // The header takes 42 px against 26 px for each folder row. StartY sits 7 px above
                // the running offset, for example header at 3, first folder row at 35, next at 61.
                verticalOffset += 42;
                StartY = verticalOffset-7;


            }
            else
                verticalOffset = 10; //The AllState will not contain a actionneeded hyperlink.

            // In All mode babyCount stays -1 for every row; only ActionNeeded reads per-row
            // counts.
            for (; loopIndex < rowStartPosition; loopIndex++)
            {
                dataRow = StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex];
                formToOpen = dataRow["str_code"].ToString() + "," + dataRow["description"].ToString();

                if (fcoInternalType == FileCabinetOverlayTypes.ActionNeeded)
                {
                    babyCount = Convert.ToInt32(dataRow["BabyCount"]);
                }

                // A depth above 2 is drawn as a nested Level3 row. Shallower rows are Level2 and
                // show an open folder when the next listed row is nested.
                if (Convert.ToInt32(dataRow["UITreeDepth"].ToString()) > 2)
                    AddRightFolder(dataRow["description"].ToString(), formToOpen, StartY, babyCount, CommonFunctions.NullValueString(ref dataRow, "folder_description"), FileCabinetOverlayRowIcon.ClosedFolder);
                else
                {
                    FileCabinetOverlayRowIcon rowIcon = FileCabinetOverlayRowIcon.ClosedFolder;
                    
                    //If the next row is a depth greater than 2 then this is an open folder.
                    if (loopIndex + 1 < rowStartPosition)
                    {
                        if (Convert.ToInt32(StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex + 1]["UITreeDepth"].ToString()) > 2)
                            rowIcon = FileCabinetOverlayRowIcon.OpenFolder;
                    }

                    // If it's the action needed needed then the row has to have a baby count.
                    
                        AddLeftFolder(dataRow["description"].ToString(), formToOpen, StartY, babyCount, 
                                    CommonFunctions.NullValueString(ref dataRow, "folder_description"), rowIcon);
                }
                verticalOffset += 26;
                StartY = verticalOffset-7;
            }

            // Height is the running offset, so with ActionNeeded, a header and N rows the form is
            // 42 + 26N px tall.
            Height = verticalOffset;     
        }

        //NOTE - we only call this if the types are exactly the same
        public void RefreshFileCabinetOverlay(ref DataSet StateTreeViewDataSet)
        {
            //Used to update the baby count for the rows (mainly useful for actionNeeded folders)

            if ((fcoInternalRows == null) || (fcoInternalRows.Count == 0))
            {
                MessageBox.Show("FileCabinetOverlayRefresh was called before FileCabinetOverlayInitialize.\n\nThis is a programming bug!", "HI*TRACK 4", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return;
            }
             
            if ((StateTreeViewDataSet == null) || (StateTreeViewDataSet.Tables.Count == 0) || (StateTreeViewDataSet.Tables["procStateSelect"].Rows.Count == 0))
                return;

            int dsAwaitingOutcomeIndex = 0;
            int dsAccountForBabiesRow = 0;
            int loopIndex;
            int rowsCount;

            int RowStartPosition = 0;

            rowsCount = StateTreeViewDataSet.Tables["procStateSelect"].Rows.Count;

            if (rowsCount == 0)
            {
                MessageBox.Show("An unexpected error occurred: procStateSelect table is empty!", 
                    "HI*TRACK 4", 
                    MessageBoxButtons.OK, 
                    MessageBoxIcon.Error);
                return;
            }

            Guid awaitingOutcomeStateGuid = new Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59642");  //Awaiting Outcome
            Guid dispositionStateGuid = new Guid("AD105D1A-B10F-ACE0-0000-000000000006");  //Disposition (changed to Account for Babies)

            for (loopIndex = 0; loopIndex < (rowsCount - 1); loopIndex++)  //Don't check the last one, cause we KNOW that it isn't what we're looking for.
            {
                if (new Guid(StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex]["str_code"].ToString()) == awaitingOutcomeStateGuid)
                    dsAwaitingOutcomeIndex = loopIndex;

                if (new Guid(StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex]["str_code"].ToString()) == dispositionStateGuid)
                    dsAccountForBabiesRow = loopIndex;
            }

            long babyCount = 0;

            // Starts one row before the first listed row so it lines up with the header row in
            // ActionNeeded mode. In All mode this also starts one row early, unlike the layout
            // built by InitializeFileCabinetOverlay.
            if (fcoInternalType == FileCabinetOverlayTypes.ActionNeeded)
                loopIndex = dsAwaitingOutcomeIndex - 1;
            else
                loopIndex = dsAccountForBabiesRow - 1;

            //Now refresh:
            for (int fcoRowsIndex = 0; fcoRowsIndex < fcoInternalRows.Count; fcoRowsIndex++)
            {
                DataRow dataRow;
                // Walks the table in step with fcoInternalRows; if the table now has fewer rows
                // than the overlay, this index runs past the end and throws.
                dataRow = StateTreeViewDataSet.Tables["procStateSelect"].Rows[loopIndex];

                if (fcoInternalType == FileCabinetOverlayTypes.ActionNeeded)
                    babyCount = Convert.ToInt32(dataRow["BabyCount"]);
                else
                    babyCount = -1;
                
                FileCabinetOverlayRow fcoRow = (FileCabinetOverlayRow) fcoInternalRows[fcoRowsIndex];
                fcoRow.BabyCount = babyCount;
                loopIndex++;
            }
        }

        private void AddHeaderFolder(string Title, string FormToOpen, int StartY, long Count, string FolderDescriptionHelp, FileCabinetOverlayRowIcon RowIcon)
        {
            FileCabinetOverlayRow fcoRow = new FileCabinetOverlayRow();
            fcoRow.InitializeOverlayRow(FileCabinetOverlayRowIndent.Level1, RowIcon, Title, Count, FormToOpen, FolderDescriptionHelp);
            fcoRow.Location = new System.Drawing.Point(3, StartY);
            this.Controls.Add(fcoRow);
            fcoInternalRows.Add(fcoRow);
        }

        private void AddLeftFolder(string Title, string FormToOpen, int StartY, long Count, string FolderDescriptionHelp, FileCabinetOverlayRowIcon RowIcon)
        {
            FileCabinetOverlayRow fcoRow = new FileCabinetOverlayRow();
            fcoRow.InitializeOverlayRow(FileCabinetOverlayRowIndent.Level2, RowIcon, Title, Count, FormToOpen, FolderDescriptionHelp);
            fcoRow.Location = new System.Drawing.Point(3, StartY);
            this.Controls.Add(fcoRow);
            fcoInternalRows.Add(fcoRow);
        }

        private void AddRightFolder(string Title, string FormToOpen, int StartY, long Count, string FolderDescriptionHelp, FileCabinetOverlayRowIcon RowIcon)
        {
            FileCabinetOverlayRow fcoRow = new FileCabinetOverlayRow();
            fcoRow.InitializeOverlayRow(FileCabinetOverlayRowIndent.Level3, RowIcon, Title, Count, FormToOpen, FolderDescriptionHelp);
            fcoRow.Location = new System.Drawing.Point(3, StartY);
            this.Controls.Add(fcoRow);
            fcoInternalRows.Add(fcoRow);
        }


        /// <summary>
        /// Draws a 1 px black frame because the form has no border; in ActionNeeded mode a line at
        /// y=31 separates the header row from the folders below.
        /// </summary>
        private void FileCabinetOverlay_Paint(object sender, PaintEventArgs e)
        {
            int borderThickness = 1;

            Color borderColor = Color.Black;
            Rectangle lpRect = new Rectangle(new Point(0, 0), this.Size);

            ControlPaint.DrawBorder(
            e.Graphics,
            lpRect,
            borderColor,
            borderThickness,
            ButtonBorderStyle.Solid,
            borderColor,
            borderThickness,
            ButtonBorderStyle.Solid,
            borderColor,
            borderThickness,
            ButtonBorderStyle.Solid,
            borderColor,
            borderThickness,
            ButtonBorderStyle.Solid);

            if(fcoInternalType == FileCabinetOverlayTypes.ActionNeeded)
            {
                // Draw Line
                System.Drawing.Pen myPen = new System.Drawing.Pen(System.Drawing.Color.Black, 1);
                e.Graphics.DrawLine(myPen, 0, 31, this.Width,31);
            }
        }
    }
}
