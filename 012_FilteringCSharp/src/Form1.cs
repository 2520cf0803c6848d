/*
 * Hosts a ShCombo, a ShTree and a ShList chained together, and lets three checkboxes hide the
 * network folder, the csidlDrives folder and the A:\ path from all three. Each control raises
 * OnBeforeAddItem before showing an item, and the matching handler vetoes it using the current
 * checkbox state. A hidden utils control compares item ID lists with special folders. Clicking any
 * checkbox clears and refreshes the controls so the current filters take effect.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

using welrelix.scpax.interop;

namespace Filtering_CSharp
{
	/// <summary>
	/// Summary description for Form1.
	/// </summary>
	public class Form1 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.Panel panel2;
		private welrelix.scpax.AxDorraFenShCombo axDorraFenShCombo1;
		private welrelix.scpax.AxDorraFenShTree axDorraFenShTree1;
		private welrelix.scpax.AxDorraFenShList axDorraFenShList1;
		private System.Windows.Forms.Splitter splitter1;
		private System.Windows.Forms.CheckBox filterNetworkCheckbox;
		private System.Windows.Forms.CheckBox filterMyComputerCheckbox;
		private System.Windows.Forms.CheckBox filterADriveCheckbox;
		/// <summary>
		/// Hidden, and used only by the handlers for CSIDLEqualsIdList comparisons.
		/// </summary>
		private welrelix.scpax.AxDorraFenShUtils axDorraFenShUtils1;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public Form1()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(Form1));
			this.panel1 = new System.Windows.Forms.Panel();
			this.axDorraFenShTree1 = new welrelix.scpax.AxDorraFenShTree();
			this.axDorraFenShCombo1 = new welrelix.scpax.AxDorraFenShCombo();
			this.panel2 = new System.Windows.Forms.Panel();
			this.axDorraFenShUtils1 = new welrelix.scpax.AxDorraFenShUtils();
			this.filterADriveCheckbox = new System.Windows.Forms.CheckBox();
			this.filterMyComputerCheckbox = new System.Windows.Forms.CheckBox();
			this.filterNetworkCheckbox = new System.Windows.Forms.CheckBox();
			this.axDorraFenShList1 = new welrelix.scpax.AxDorraFenShList();
			this.splitter1 = new System.Windows.Forms.Splitter();
			this.panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShTree1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShCombo1)).BeginInit();
			this.panel2.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShUtils1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList1)).BeginInit();
			this.SuspendLayout();
			// 
			// panel1
			// 
			this.panel1.Controls.AddRange(new System.Windows.Forms.Control[] {
																				 this.axDorraFenShTree1,
																				 this.axDorraFenShCombo1});
			this.panel1.Dock = System.Windows.Forms.DockStyle.Left;
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(240, 373);
			this.panel1.TabIndex = 1;
			// 
			// axDorraFenShTree1
			// 
			this.axDorraFenShTree1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right) 
				| System.Windows.Forms.AnchorStyles.Bottom)));
			this.axDorraFenShTree1.ContainingControl = this;
			this.axDorraFenShTree1.Location = new System.Drawing.Point(8, 40);
			this.axDorraFenShTree1.Name = "axDorraFenShTree1";
			this.axDorraFenShTree1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShTree1.OcxState")));
			this.axDorraFenShTree1.Size = new System.Drawing.Size(232, 328);
			this.axDorraFenShTree1.TabIndex = 1;
			this.axDorraFenShTree1.OnBeforeAddItem += new welrelix.scpax.IPTxShTreeEvents_OnBeforeAddItemEventHandler(this.axDorraFenShTree1_OnBeforeAddItem);
			// 
			// axDorraFenShCombo1
			// 
			this.axDorraFenShCombo1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.axDorraFenShCombo1.ContainingControl = this;
			this.axDorraFenShCombo1.Enabled = true;
			this.axDorraFenShCombo1.Location = new System.Drawing.Point(8, 8);
			this.axDorraFenShCombo1.Name = "axDorraFenShCombo1";
			this.axDorraFenShCombo1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShCombo1.OcxState")));
			this.axDorraFenShCombo1.Size = new System.Drawing.Size(232, 22);
			this.axDorraFenShCombo1.TabIndex = 0;
			this.axDorraFenShCombo1.OnBeforeAddItem += new welrelix.scpax.IPTxShComboEvents_OnBeforeAddItemEventHandler(this.axDorraFenShCombo1_OnBeforeAddItem);
			// 
			// panel2
			// 
			this.panel2.Controls.AddRange(new System.Windows.Forms.Control[] {
																				 this.axDorraFenShUtils1,
																				 this.filterADriveCheckbox,
																				 this.filterMyComputerCheckbox,
																				 this.filterNetworkCheckbox,
																				 this.axDorraFenShList1});
			this.panel2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.panel2.Font = new System.Drawing.Font("Tahoma", 8F);
			this.panel2.Location = new System.Drawing.Point(240, 0);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(328, 373);
			this.panel2.TabIndex = 3;
			// 
			// axDorraFenShUtils1
			// 
			this.axDorraFenShUtils1.ContainingControl = this;
			this.axDorraFenShUtils1.Enabled = true;
			this.axDorraFenShUtils1.Location = new System.Drawing.Point(272, 328);
			this.axDorraFenShUtils1.Name = "axDorraFenShUtils1";
			this.axDorraFenShUtils1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShUtils1.OcxState")));
			this.axDorraFenShUtils1.Size = new System.Drawing.Size(32, 32);
			this.axDorraFenShUtils1.TabIndex = 5;
			this.axDorraFenShUtils1.Visible = false;
			// 
			// filterADriveCheckbox
			// 
			this.filterADriveCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.filterADriveCheckbox.Location = new System.Drawing.Point(248, 8);
			this.filterADriveCheckbox.Name = "filterADriveCheckbox";
			this.filterADriveCheckbox.Size = new System.Drawing.Size(80, 24);
			this.filterADriveCheckbox.TabIndex = 4;
			this.filterADriveCheckbox.Text = "Filter &A:\\";
			this.filterADriveCheckbox.Click += new System.EventHandler(this.filterCheckbox_Click);
			// 
			// filterMyComputerCheckbox
			// 
			this.filterMyComputerCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.filterMyComputerCheckbox.Location = new System.Drawing.Point(120, 8);
			this.filterMyComputerCheckbox.Name = "filterMyComputerCheckbox";
			this.filterMyComputerCheckbox.Size = new System.Drawing.Size(128, 24);
			this.filterMyComputerCheckbox.TabIndex = 3;
			this.filterMyComputerCheckbox.Text = "Filter My &Computer";
			this.filterMyComputerCheckbox.Click += new System.EventHandler(this.filterCheckbox_Click);
			// 
			// filterNetworkCheckbox
			// 
			this.filterNetworkCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
			this.filterNetworkCheckbox.Location = new System.Drawing.Point(16, 8);
			this.filterNetworkCheckbox.Name = "filterNetworkCheckbox";
			this.filterNetworkCheckbox.TabIndex = 2;
			this.filterNetworkCheckbox.Text = "&Filter Network";
			this.filterNetworkCheckbox.Click += new System.EventHandler(this.filterCheckbox_Click);
			// 
			// axDorraFenShList1
			// 
			this.axDorraFenShList1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right) 
				| System.Windows.Forms.AnchorStyles.Bottom)));
			this.axDorraFenShList1.ContainingControl = this;
			this.axDorraFenShList1.Location = new System.Drawing.Point(8, 40);
			this.axDorraFenShList1.Name = "axDorraFenShList1";
			this.axDorraFenShList1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShList1.OcxState")));
			this.axDorraFenShList1.Size = new System.Drawing.Size(312, 328);
			this.axDorraFenShList1.TabIndex = 1;
			this.axDorraFenShList1.OnBeforeAddItem += new welrelix.scpax.IPTxShListEvents_OnBeforeAddItemEventHandler(this.axDorraFenShList1_OnBeforeAddItem);
			// 
			// splitter1
			// 
			this.splitter1.Location = new System.Drawing.Point(240, 0);
			this.splitter1.Name = "splitter1";
			this.splitter1.Size = new System.Drawing.Size(8, 373);
			this.splitter1.TabIndex = 5;
			this.splitter1.TabStop = false;
			// 
			// Form1
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(568, 373);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.splitter1,
																		  this.panel2,
																		  this.panel1});
			this.MinimumSize = new System.Drawing.Size(576, 400);
			this.Name = "Form1";
			this.Text = "Shell Control Pack ActiveX - Filtering Example";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.panel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShTree1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShCombo1)).EndInit();
			this.panel2.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShUtils1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList1)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread]
		static void Main() 
		{
			// ActiveX hosting needs a single-threaded apartment, hence STAThread on Main.
			Application.Run(new Form1());
		}

		/// <summary>
		/// The tree and list are cleared before each Refresh so items shown under the old checkbox
		/// state go away and re-added items pass the handlers again.
		/// </summary>
		private void refreshAll()
		{
			// simulate AutoFill to include changes
			((IPTxShCombo)axDorraFenShCombo1.GetOcx()).Refresh();
			axDorraFenShTree1.Nodes.Clear();
			((IPTxShTree)axDorraFenShTree1.GetOcx()).Refresh();
			axDorraFenShList1.Items.Clear();
			((IPTxShList)axDorraFenShList1.GetOcx()).Refresh();
		}

		/// <summary>
		/// Shared by all three checkboxes. The handlers read Checked when they run, so a refresh is
		/// all that is needed.
		/// </summary>
		private void filterCheckbox_Click(object sender, System.EventArgs e)
		{
			refreshAll();
		}

		/// <summary>
		/// Binding and AutoFill are set before the first refreshAll so that the initial fill
		/// already follows the chain and the filters.
		/// </summary>
		private void Form1_Load(object sender, System.EventArgs e)
		{
			// have the ShTree and ShList update themselves
			axDorraFenShTree1.AutoFill = true;
			axDorraFenShList1.AutoFill = true;

			// bind the ShCombo to the ShTree, and the ShTree to the ShList
			axDorraFenShCombo1.ShTree = (DorraFenShTree)axDorraFenShTree1.GetOcx();
			axDorraFenShTree1.ShList = (DorraFenShList)axDorraFenShList1.GetOcx();

			refreshAll();
		}

		/// <summary>
		/// The combo's event uses aAllowAdd, where true keeps the item, so each result is negated.
		/// Each test runs only while the item is still allowed, so a later filter cannot re-admit
		/// it. For example, with Network checked and the item being the network folder, aAllowAdd
		/// becomes false and the other tests are skipped.
		/// </summary>
		private void axDorraFenShCombo1_OnBeforeAddItem(object sender, welrelix.scpax.IPTxShComboEvents_OnBeforeAddItemEvent e)
		{
			if(e.aAllowAdd&&this.filterNetworkCheckbox.Checked)
				e.aAllowAdd = !(this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, 
					TPTxCSIDL.csidlNetwork));

			if(e.aAllowAdd&&this.filterMyComputerCheckbox.Checked)
				e.aAllowAdd = !(this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, 
					TPTxCSIDL.csidlDrives));

			// case insensitive comparison
			if(e.aAllowAdd&&this.filterADriveCheckbox.Checked)
				e.aAllowAdd = !(e.aItem.PathName.ToLower().Equals("a:\\"));
		}

		/// <summary>
		/// Same tests as the combo handler, but tree and list events use aCancel, where true drops
		/// the item. An aCancel already true on entry is left as it is.
		/// </summary>
		private void axDorraFenShTree1_OnBeforeAddItem(object sender, welrelix.scpax.IPTxShTreeEvents_OnBeforeAddItemEvent e)
		{
			if(!e.aCancel&&this.filterNetworkCheckbox.Checked)
				e.aCancel = (this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aNode.AbsoluteIdList, 
					TPTxCSIDL.csidlNetwork));

			if(!e.aCancel&&this.filterMyComputerCheckbox.Checked)
				e.aCancel = (this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aNode.AbsoluteIdList, 
					TPTxCSIDL.csidlDrives));

			// case insensitive comparison
			if(!e.aCancel&&this.filterADriveCheckbox.Checked)
				e.aCancel = (e.aNode.PathName.ToLower().Equals("a:\\"));
		}

		/// <summary>
		/// Mirrors the tree handler. Any new filter must be added to all three handlers.
		/// </summary>
		private void axDorraFenShList1_OnBeforeAddItem(object sender, welrelix.scpax.IPTxShListEvents_OnBeforeAddItemEvent e)
		{
			if(!e.aCancel&&this.filterNetworkCheckbox.Checked)
				e.aCancel = (this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, 
					TPTxCSIDL.csidlNetwork));

			if(!e.aCancel&&this.filterMyComputerCheckbox.Checked)
				e.aCancel = (this.axDorraFenShUtils1.CSIDLEqualsIdList(e.aItem.AbsoluteIdList, 
					TPTxCSIDL.csidlDrives));

			// case insensitive comparison
			if(!e.aCancel&&this.filterADriveCheckbox.Checked)
				e.aCancel = (e.aItem.PathName.ToLower().Equals("a:\\"));
		}
	}
}
