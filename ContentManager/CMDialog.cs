/*
 * Lets the user pick a content item through three dependent combo boxes and hands the choice to
 * CMData to launch. Load caches the whole content table from CMData. Each selection change then
 * rebinds the next list from tables that CMData builds out of that cache, so type drives area and
 * area drives item. The OK button looks the item up again by the three displayed texts and passes
 * the result to LaunchItem.
 */
using System;
using System.Data.OleDb;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.Runtime;
using Autodesk.AutoCAD.EditorInput;

namespace ContentManager
{	
	public class CMDialog : System.Windows.Forms.Form
    {
        private System.Windows.Forms.ComboBox cmbTypeSheet;
        private System.Windows.Forms.ComboBox cmbDocumentArea;
        private System.Windows.Forms.ComboBox cmbItemData;
        private System.Windows.Forms.Button cmdOK;
        private System.Windows.Forms.TextBox txtMsg;
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Does all the data access and the launching for this window, and every handler shares
        /// this one instance.
        /// </summary>
        private CMData myData = new CMData();
        /// <summary>
        /// Holds the cached content table that Load fills, and all later filtering reads it.
        /// </summary>
        private DataTable myTable = new DataTable();
        private DataTable dtDocType = new DataTable();
        private DataTable dtDocArea = new DataTable();

        public CMDialog()
        {
            InitializeComponent();
        }

        private void CMDialog_Load(object sender, System.EventArgs e)
        {
            // The content table is loaded once per window, and every later list and lookup filters
            // this in-memory copy.
            myTable = myData.GetTable();
            DataTable dtType = myData.GetDocumentTypes(myTable);
            // Binding a data source selects its first row and raises SelectedIndexChanged, so one
            // Load fills the area and item lists too.
            cmbTypeSheet.DisplayMember = "DocumentType";
            cmbTypeSheet.DataSource = dtType;
        }

        /// <summary>
        /// Rebinding the area list raises its own change event, so the item list is refilled to
        /// match the new type.
        /// </summary>
        private void cmbTypeSheet_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            DataTable dtArea = myData.GetDocumentAreas(myTable, cmbTypeSheet.Text);
            cmbDocumentArea.DisplayMember = "DocumentArea";
            cmbDocumentArea.DataSource = dtArea;
        }

        private void cmbDocumentArea_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            // Filters use the combo boxes' displayed text, so all three lists narrow the same
            // table by type, then area.
            DataTable dtDesc = myData.GetItemDescriptions(myTable, cmbTypeSheet.Text, cmbDocumentArea.Text);
            cmbItemData.DisplayMember = "ItemDescription";
            cmbItemData.DataSource = dtDesc;
        }

        private void cmbItemData_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {

        }

        private void cmdOK_Click(System.Object sender, System.EventArgs e)
        {
            // The chosen item is found again by matching all three displayed texts against the
            // cached table.
            DataTable dtSelected = myData.GetItem(myTable, cmbTypeSheet.Text, cmbDocumentArea.Text, cmbItemData.Text);
            myData.LaunchItem(dtSelected);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The change handlers are attached here, before Load binds any data, so the first binding
        /// already cascades through the lists. The client height of 49 shows only the row of combo
        /// boxes and the OK button. txtMsg starts at y 61, below that area.
        /// </summary>
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CMDialog));
            cmbTypeSheet = new System.Windows.Forms.ComboBox();
            cmbDocumentArea = new System.Windows.Forms.ComboBox();
            cmbItemData = new System.Windows.Forms.ComboBox();
            cmdOK = new System.Windows.Forms.Button();
            txtMsg = new System.Windows.Forms.TextBox();
            this.SuspendLayout();
            cmbTypeSheet.FormattingEnabled = true;
            cmbTypeSheet.Location = new System.Drawing.Point(12, 12);
            cmbTypeSheet.Name = "cmbTypeSheet";
            cmbTypeSheet.Size = new System.Drawing.Size(205, 21);
            cmbTypeSheet.TabIndex = 0;
            cmbTypeSheet.SelectedIndexChanged += new System.EventHandler(cmbTypeSheet_SelectedIndexChanged);
            cmbDocumentArea.FormattingEnabled = true;
            cmbDocumentArea.Location = new System.Drawing.Point(223, 12);
            cmbDocumentArea.Name = "cmbDocumentArea";
            cmbDocumentArea.Size = new System.Drawing.Size(218, 21);
            cmbDocumentArea.TabIndex = 1;
            cmbDocumentArea.SelectedIndexChanged += new System.EventHandler(cmbDocumentArea_SelectedIndexChanged);
            cmbItemData.FormattingEnabled = true;
            cmbItemData.Location = new System.Drawing.Point(448, 12);
            cmbItemData.Name = "cmbItemData";
            cmbItemData.Size = new System.Drawing.Size(210, 21);
            cmbItemData.TabIndex = 2;
            cmbItemData.SelectedIndexChanged += new System.EventHandler(cmbItemData_SelectedIndexChanged);
            cmdOK.Location = new System.Drawing.Point(665, 12);
            cmdOK.Name = "cmdOK";
            cmdOK.Size = new System.Drawing.Size(75, 23);
            cmdOK.TabIndex = 3;
            cmdOK.Text = "OK";
            cmdOK.UseVisualStyleBackColor = true;
            cmdOK.Click += new System.EventHandler(cmdOK_Click);
            txtMsg.Location = new System.Drawing.Point(12, 61);
            txtMsg.Multiline = true;
            txtMsg.Name = "txtMsg";
            txtMsg.Size = new System.Drawing.Size(727, 300);
            txtMsg.TabIndex = 4;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlLight;
            this.ClientSize = new System.Drawing.Size(751, 49);
            this.Controls.Add(txtMsg);
            this.Controls.Add(cmdOK);
            this.Controls.Add(cmbItemData);
            this.Controls.Add(cmbDocumentArea);
            this.Controls.Add(cmbTypeSheet);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "CMDialog";
            this.ShowInTaskbar = false;
            this.Text = "Content Manager App";
            this.Load += new System.EventHandler(CMDialog_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
