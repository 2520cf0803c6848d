/*
 * Hosts an ActiveX shell list control and keeps a panel of settings, a status bar, a path label
 * and a right-click menu in step with it. Each checkbox, the view-style combo and the filter box
 * writes one control property when it changes. The context menu's view items only set the combo's
 * index, so the combo handler is the one place that writes the view style. Events from the control
 * flow back to the form: folder changes refresh the path label, hints fill the status bar, and a
 * mouse-up decides whether to show the whitespace menu.
 */
namespace ShellList_CSharp {
	public class Form1 : System.Windows.Forms.Form {
		private System.Windows.Forms.Splitter splitter1;
		private System.Windows.Forms.StatusBar statusBar1;
		internal System.Windows.Forms.Panel Panel1;
		internal System.Windows.Forms.Splitter splitter2;
		internal System.Windows.Forms.CheckBox CheckBoxesCheckbox;
		internal System.Windows.Forms.Label Label3;
		internal System.Windows.Forms.Label Label2;
		internal System.Windows.Forms.ComboBox ViewStyleCombo;
		internal System.Windows.Forms.Label Label1;
		internal System.Windows.Forms.TextBox FileFilterEdit;
		internal System.Windows.Forms.CheckBox MultiselectCheckbox;
		internal System.Windows.Forms.CheckBox GridlinesCheckbox;
		internal System.Windows.Forms.CheckBox RowSelectCheckbox;
		internal System.Windows.Forms.CheckBox HotTrackCheckbox;
		private welrelix.scpax.AxDorraFenShList axDorraFenShList1;
		/// <summary>
		/// Shown only from the mouse-up handler, on a right click over empty space while nothing is
		/// selected.
		/// </summary>
		internal System.Windows.Forms.ContextMenu WhitespaceContextmenu;
		internal System.Windows.Forms.MenuItem ViewMenuItem;
		internal System.Windows.Forms.MenuItem IconsMenuItem;
		internal System.Windows.Forms.MenuItem SmallIconsMenuItem;
		internal System.Windows.Forms.MenuItem ListMenuItem;
		internal System.Windows.Forms.MenuItem ReportMenuItem;
		internal System.Windows.Forms.MenuItem ThumbnailsMenuItem;
		internal System.Windows.Forms.MenuItem MenuItem7;
		internal System.Windows.Forms.MenuItem PasteToFolderMenuItem;
		internal System.Windows.Forms.MenuItem MenuItem9;
		internal System.Windows.Forms.MenuItem NewFolderMenuItem;
		internal System.Windows.Forms.MenuItem MenuItem11;
		internal System.Windows.Forms.MenuItem FolderPropertiesMenuItem;
		private System.Windows.Forms.Label pathnameLabel;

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
			// When disposing is false (the finalizer path), managed components are not touched;
			// only the base class cleans up.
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
			this.splitter1 = new System.Windows.Forms.Splitter();
			this.statusBar1 = new System.Windows.Forms.StatusBar();
			this.Panel1 = new System.Windows.Forms.Panel();
			this.splitter2 = new System.Windows.Forms.Splitter();
			this.CheckBoxesCheckbox = new System.Windows.Forms.CheckBox();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.ViewStyleCombo = new System.Windows.Forms.ComboBox();
			this.Label1 = new System.Windows.Forms.Label();
			this.FileFilterEdit = new System.Windows.Forms.TextBox();
			this.MultiselectCheckbox = new System.Windows.Forms.CheckBox();
			this.GridlinesCheckbox = new System.Windows.Forms.CheckBox();
			this.RowSelectCheckbox = new System.Windows.Forms.CheckBox();
			this.HotTrackCheckbox = new System.Windows.Forms.CheckBox();
			this.axDorraFenShList1 = new welrelix.scpax.AxDorraFenShList();
			this.WhitespaceContextmenu = new System.Windows.Forms.ContextMenu();
			this.ViewMenuItem = new System.Windows.Forms.MenuItem();
			this.IconsMenuItem = new System.Windows.Forms.MenuItem();
			this.SmallIconsMenuItem = new System.Windows.Forms.MenuItem();
			this.ListMenuItem = new System.Windows.Forms.MenuItem();
			this.ReportMenuItem = new System.Windows.Forms.MenuItem();
			this.ThumbnailsMenuItem = new System.Windows.Forms.MenuItem();
			this.MenuItem7 = new System.Windows.Forms.MenuItem();
			this.PasteToFolderMenuItem = new System.Windows.Forms.MenuItem();
			this.MenuItem9 = new System.Windows.Forms.MenuItem();
			this.NewFolderMenuItem = new System.Windows.Forms.MenuItem();
			this.MenuItem11 = new System.Windows.Forms.MenuItem();
			this.FolderPropertiesMenuItem = new System.Windows.Forms.MenuItem();
			this.pathnameLabel = new System.Windows.Forms.Label();
			this.Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList1)).BeginInit();
			this.SuspendLayout();
			// 
			// splitter1
			// 
			this.splitter1.Name = "splitter1";
			this.splitter1.Size = new System.Drawing.Size(3, 541);
			this.splitter1.TabIndex = 0;
			this.splitter1.TabStop = false;
			// 
			// statusBar1
			// 
			this.statusBar1.Location = new System.Drawing.Point(3, 519);
			this.statusBar1.Name = "statusBar1";
			this.statusBar1.Size = new System.Drawing.Size(621, 22);
			this.statusBar1.TabIndex = 1;
			this.statusBar1.Text = "Context menu hints appear here";
			// 
			// Panel1
			// 
			this.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.Panel1.Controls.AddRange(new System.Windows.Forms.Control[] {
																				 this.splitter2,
																				 this.CheckBoxesCheckbox,
																				 this.Label3,
																				 this.Label2,
																				 this.ViewStyleCombo,
																				 this.Label1,
																				 this.FileFilterEdit,
																				 this.MultiselectCheckbox,
																				 this.GridlinesCheckbox,
																				 this.RowSelectCheckbox,
																				 this.HotTrackCheckbox});
			this.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.Panel1.Location = new System.Drawing.Point(3, 383);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new System.Drawing.Size(621, 136);
			this.Panel1.TabIndex = 6;
			// 
			// splitter2
			// 
			this.splitter2.Name = "splitter2";
			this.splitter2.Size = new System.Drawing.Size(3, 132);
			this.splitter2.TabIndex = 16;
			this.splitter2.TabStop = false;
			// 
			// CheckBoxesCheckbox
			// 
			this.CheckBoxesCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.CheckBoxesCheckbox.Location = new System.Drawing.Point(16, 104);
			this.CheckBoxesCheckbox.Name = "CheckBoxesCheckbox";
			this.CheckBoxesCheckbox.TabIndex = 15;
			this.CheckBoxesCheckbox.Text = "&Checkboxes";
			this.CheckBoxesCheckbox.CheckedChanged += new System.EventHandler(this.CheckBoxesCheckbox_CheckedChanged);
			// 
			// Label3
			// 
			this.Label3.AutoSize = true;
			this.Label3.Font = new System.Drawing.Font("Tahoma", 8F);
			this.Label3.Location = new System.Drawing.Point(416, 20);
			this.Label3.Name = "Label3";
			this.Label3.Size = new System.Drawing.Size(186, 13);
			this.Label3.TabIndex = 14;
			this.Label3.Text = "e.g. *.txt;*.doc   Press Enter to apply";
			// 
			// Label2
			// 
			this.Label2.AutoSize = true;
			this.Label2.Location = new System.Drawing.Point(136, 52);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(58, 13);
			this.Label2.TabIndex = 13;
			this.Label2.Text = "&View Style:";
			// 
			// ViewStyleCombo
			// 
			this.ViewStyleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.ViewStyleCombo.Items.AddRange(new object[] {
																"ptvsIcon",
																"ptvsSmallIcon",
																"ptvsList",
																"ptvsReport",
																"ptvsThumbnails"});
			this.ViewStyleCombo.Location = new System.Drawing.Point(200, 48);
			this.ViewStyleCombo.Name = "ViewStyleCombo";
			this.ViewStyleCombo.Size = new System.Drawing.Size(208, 21);
			this.ViewStyleCombo.TabIndex = 12;
			this.ViewStyleCombo.SelectedIndexChanged += new System.EventHandler(this.ViewStyleCombo_SelectedIndexChanged);
			// 
			// Label1
			// 
			this.Label1.AutoSize = true;
			this.Label1.Location = new System.Drawing.Point(136, 20);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(52, 13);
			this.Label1.TabIndex = 11;
			this.Label1.Text = "&File Filter:";
			// 
			// FileFilterEdit
			// 
			this.FileFilterEdit.Location = new System.Drawing.Point(200, 16);
			this.FileFilterEdit.Name = "FileFilterEdit";
			this.FileFilterEdit.Size = new System.Drawing.Size(208, 20);
			this.FileFilterEdit.TabIndex = 10;
			this.FileFilterEdit.Text = "";
			this.FileFilterEdit.KeyDown += new System.Windows.Forms.KeyEventHandler(this.FileFilterEdit_KeyDown);
			this.FileFilterEdit.Leave += new System.EventHandler(this.FileFilterEdit_Leave);
			// 
			// MultiselectCheckbox
			// 
			this.MultiselectCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.MultiselectCheckbox.Location = new System.Drawing.Point(16, 80);
			this.MultiselectCheckbox.Name = "MultiselectCheckbox";
			this.MultiselectCheckbox.TabIndex = 9;
			this.MultiselectCheckbox.Text = "&Multiselect";
			this.MultiselectCheckbox.CheckedChanged += new System.EventHandler(this.MultiselectCheckbox_CheckedChanged);
			// 
			// GridlinesCheckbox
			// 
			this.GridlinesCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.GridlinesCheckbox.Location = new System.Drawing.Point(16, 56);
			this.GridlinesCheckbox.Name = "GridlinesCheckbox";
			this.GridlinesCheckbox.TabIndex = 8;
			this.GridlinesCheckbox.Text = "&Gridlines";
			this.GridlinesCheckbox.CheckedChanged += new System.EventHandler(this.GridlinesCheckbox_CheckedChanged);
			// 
			// RowSelectCheckbox
			// 
			this.RowSelectCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.RowSelectCheckbox.Location = new System.Drawing.Point(16, 32);
			this.RowSelectCheckbox.Name = "RowSelectCheckbox";
			this.RowSelectCheckbox.TabIndex = 7;
			this.RowSelectCheckbox.Text = "&Row Select";
			this.RowSelectCheckbox.CheckedChanged += new System.EventHandler(this.RowSelectCheckbox_CheckedChanged);
			// 
			// HotTrackCheckbox
			// 
			this.HotTrackCheckbox.FlatStyle = System.Windows.Forms.FlatStyle.System;
			this.HotTrackCheckbox.Location = new System.Drawing.Point(16, 8);
			this.HotTrackCheckbox.Name = "HotTrackCheckbox";
			this.HotTrackCheckbox.TabIndex = 6;
			this.HotTrackCheckbox.Text = "&Hot Track";
			this.HotTrackCheckbox.CheckedChanged += new System.EventHandler(this.HotTrackCheckbox_CheckedChanged);
			// 
			// axDorraFenShList1
			// 
			this.axDorraFenShList1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.axDorraFenShList1.Location = new System.Drawing.Point(8, 24);
			this.axDorraFenShList1.Name = "axDorraFenShList1";
			this.axDorraFenShList1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShList1.OcxState")));
			this.axDorraFenShList1.Size = new System.Drawing.Size(608, 352);
			this.axDorraFenShList1.TabIndex = 7;
			this.axDorraFenShList1.OnMouseUp += new welrelix.scpax.IPTxShListEvents_OnMouseUpEventHandler(this.axDorraFenShList1_OnMouseUp);
			this.axDorraFenShList1.OnPopupHint += new welrelix.scpax.IPTxShListEvents_OnPopupHintEventHandler(this.axDorraFenShList1_OnPopupHint);
			this.axDorraFenShList1.OnFolderChanged += new System.EventHandler(this.axDorraFenShList1_OnFolderChanged);
			// 
			// WhitespaceContextmenu
			// 
			this.WhitespaceContextmenu.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																								  this.ViewMenuItem,
																								  this.MenuItem7,
																								  this.PasteToFolderMenuItem,
																								  this.MenuItem9,
																								  this.NewFolderMenuItem,
																								  this.MenuItem11,
																								  this.FolderPropertiesMenuItem});
			// 
			// ViewMenuItem
			// 
			this.ViewMenuItem.Index = 0;
			this.ViewMenuItem.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																						 this.IconsMenuItem,
																						 this.SmallIconsMenuItem,
																						 this.ListMenuItem,
																						 this.ReportMenuItem,
																						 this.ThumbnailsMenuItem});
			this.ViewMenuItem.Text = "&View";
			this.ViewMenuItem.Select += new System.EventHandler(this.ViewMenuItem_Select);
			// 
			// IconsMenuItem
			// 
			this.IconsMenuItem.Checked = true;
			this.IconsMenuItem.Index = 0;
			this.IconsMenuItem.RadioCheck = true;
			this.IconsMenuItem.Text = "&Icons";
			this.IconsMenuItem.Click += new System.EventHandler(this.ViewMenuItems_Click);
			// 
			// SmallIconsMenuItem
			// 
			this.SmallIconsMenuItem.Index = 1;
			this.SmallIconsMenuItem.RadioCheck = true;
			this.SmallIconsMenuItem.Text = "&Small Icons";
			this.SmallIconsMenuItem.Click += new System.EventHandler(this.ViewMenuItems_Click);
			// 
			// ListMenuItem
			// 
			this.ListMenuItem.Index = 2;
			this.ListMenuItem.RadioCheck = true;
			this.ListMenuItem.Text = "&List";
			this.ListMenuItem.Click += new System.EventHandler(this.ViewMenuItems_Click);
			// 
			// ReportMenuItem
			// 
			this.ReportMenuItem.Index = 3;
			this.ReportMenuItem.RadioCheck = true;
			this.ReportMenuItem.Text = "&Report";
			this.ReportMenuItem.Click += new System.EventHandler(this.ViewMenuItems_Click);
			// 
			// ThumbnailsMenuItem
			// 
			this.ThumbnailsMenuItem.Index = 4;
			this.ThumbnailsMenuItem.RadioCheck = true;
			this.ThumbnailsMenuItem.Text = "&Thumbnails";
			this.ThumbnailsMenuItem.Click += new System.EventHandler(this.ViewMenuItems_Click);
			// 
			// MenuItem7
			// 
			this.MenuItem7.Index = 1;
			this.MenuItem7.Text = "-";
			// 
			// PasteToFolderMenuItem
			// 
			this.PasteToFolderMenuItem.Index = 2;
			this.PasteToFolderMenuItem.Text = "&Paste";
			this.PasteToFolderMenuItem.Click += new System.EventHandler(this.PasteToFolderMenuItem_Click);
			// 
			// MenuItem9
			// 
			this.MenuItem9.Index = 3;
			this.MenuItem9.Text = "-";
			// 
			// NewFolderMenuItem
			// 
			this.NewFolderMenuItem.Index = 4;
			this.NewFolderMenuItem.Text = "&New Folder";
			this.NewFolderMenuItem.Click += new System.EventHandler(this.NewFolderMenuItem_Click);
			// 
			// MenuItem11
			// 
			this.MenuItem11.Index = 5;
			this.MenuItem11.Text = "-";
			// 
			// FolderPropertiesMenuItem
			// 
			this.FolderPropertiesMenuItem.Index = 6;
			this.FolderPropertiesMenuItem.Text = "P&roperites...";
			this.FolderPropertiesMenuItem.Click += new System.EventHandler(this.FolderPropertiesMenuItem_Click);
			// 
			// pathnameLabel
			// 
			this.pathnameLabel.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.pathnameLabel.Location = new System.Drawing.Point(8, 8);
			this.pathnameLabel.Name = "pathnameLabel";
			this.pathnameLabel.Size = new System.Drawing.Size(604, 16);
			this.pathnameLabel.TabIndex = 8;
			this.pathnameLabel.Text = "Folder pathname";
			// 
			// Form1
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(624, 541);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.pathnameLabel,
																		  this.axDorraFenShList1,
																		  this.Panel1,
																		  this.statusBar1,
																		  this.splitter1});
			this.Font = new System.Drawing.Font("Tahoma", 8F);
			this.Name = "Form1";
			this.Text = "ShellList C# Example";
			this.Load += new System.EventHandler(this.Form1_Load);
			this.Panel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList1)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[System.STAThread]
		static void Main() 
		{
			// The STAThread attribute on Main puts this message loop on a single-threaded
			// apartment, which hosted ActiveX controls need.
			System.Windows.Forms.Application.Run(new Form1());
		}

		/// <summary>
		/// Copies the text box as typed, with no checking. It runs on both Enter and Leave, so
		/// pressing Enter and then tabbing away sets the same filter twice.
		/// </summary>
		public void ApplyFilter() {
			axDorraFenShList1.FileFilter = FileFilterEdit.Text;
		}

		private void Form1_Load(object sender, System.EventArgs e) {
			// The combo is a DropDownList and starts with no selection (-1). Setting index 0 fires
			// SelectedIndexChanged, which writes ptvsIcon to the control so the combo and the
			// control agree from the start.
			ViewStyleCombo.SelectedIndex = 0;
			// Later changes arrive through OnFolderChanged.
			pathnameLabel.Text = axDorraFenShList1.Folder.PathName;
		}

		private void FileFilterEdit_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e) {
			if (e.KeyCode == System.Windows.Forms.Keys.Enter) {
				ApplyFilter();
			}
		}

		private void FileFilterEdit_Leave(object sender, System.EventArgs e) {
			ApplyFilter();
		}

		private void ViewStyleCombo_SelectedIndexChanged(object sender, System.EventArgs e) {
			// The case numbers follow the order of the combo's Items list, so the two must be
			// reordered together. Index -1 falls to the default case and leaves the view
			// unchanged.
			switch (ViewStyleCombo.SelectedIndex) {
				case 0:
					axDorraFenShList1.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsIcon;
					break;
				case 1:
					axDorraFenShList1.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsSmallIcon;
					break;
				case 2:
					axDorraFenShList1.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsList;
					break;
				case 3:
					axDorraFenShList1.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsReport;
					break;
				case 4:
					axDorraFenShList1.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsThumbnails;
					break;
				default:
					break;
			}
		}

		/// <summary>
		/// The checkbox handlers copy Checked straight to the control. The boxes are not read at
		/// load, so a property changes only when its box is toggled.
		/// </summary>
		private void HotTrackCheckbox_CheckedChanged(object sender, System.EventArgs e) {
			axDorraFenShList1.HotTrack = HotTrackCheckbox.Checked;
		}

		private void MultiselectCheckbox_CheckedChanged(object sender, System.EventArgs e) {
			axDorraFenShList1.MultiSelect = MultiselectCheckbox.Checked;
		}

		private void GridlinesCheckbox_CheckedChanged(object sender, System.EventArgs e) {
			axDorraFenShList1.GridLines = GridlinesCheckbox.Checked;
		}

		private void RowSelectCheckbox_CheckedChanged(object sender, System.EventArgs e) {
			axDorraFenShList1.RowSelect = RowSelectCheckbox.Checked;
		}

		private void axDorraFenShList1_OnPopupHint(object sender, welrelix.scpax.IPTxShListEvents_OnPopupHintEvent e) {
			statusBar1.Text = e.aHint;
		}

		private void PasteToFolderMenuItem_Click(object sender, System.EventArgs e) {
			// The folder command is named by a verb string. This menu item sends "paste", and the
			// Properties item sends "properties".
			axDorraFenShList1.DoCommandForFolder("paste");
		}

		private void FolderPropertiesMenuItem_Click(object sender, System.EventArgs e) {
			axDorraFenShList1.DoCommandForFolder("properties");
		}

		private void NewFolderMenuItem_Click(object sender, System.EventArgs e) {
			axDorraFenShList1.CreateNewFolder(true);
		}

		/// <summary>
		/// Select fires when the View entry is highlighted, before its submenu opens. Every radio
		/// check is recomputed from the control's current style, so changes made through the combo
		/// show here too.
		/// </summary>
		private void ViewMenuItem_Select(object sender, System.EventArgs e) {
			IconsMenuItem.Checked = (axDorraFenShList1.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsIcon);
			SmallIconsMenuItem.Checked = (axDorraFenShList1.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsSmallIcon);
			ListMenuItem.Checked = (axDorraFenShList1.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsList);
			ReportMenuItem.Checked = (axDorraFenShList1.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsReport);
			ThumbnailsMenuItem.Checked = (axDorraFenShList1.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsThumbnails);
		}

		/// <summary>
		/// Only the clicked item is checked here. The others are cleared the next time
		/// ViewMenuItem_Select runs.
		/// </summary>
		private void ViewMenuItems_Click(object sender, System.EventArgs e) {
			((System.Windows.Forms.MenuItem)sender).Checked = true;
			// Setting the index fires the combo handler, which writes the view style. For example,
			// Report gives index 3 and so ptvsReport.
			if (sender.Equals(IconsMenuItem)) {
				ViewStyleCombo.SelectedIndex = 0;
			} else if (sender.Equals(SmallIconsMenuItem)) {
				ViewStyleCombo.SelectedIndex = 1;
			} else if (sender.Equals(ListMenuItem)) {
				ViewStyleCombo.SelectedIndex = 2;
			} else if (sender.Equals(ReportMenuItem)) {
				ViewStyleCombo.SelectedIndex = 3;
			} else if (sender.Equals(ThumbnailsMenuItem)) {
				ViewStyleCombo.SelectedIndex = 4;
			}
		}

		private void CheckBoxesCheckbox_CheckedChanged(object sender, System.EventArgs e) {
			axDorraFenShList1.Checkboxes = CheckBoxesCheckbox.Checked;		
		}

		private void axDorraFenShList1_OnMouseUp(object sender, welrelix.scpax.IPTxShListEvents_OnMouseUpEvent e) {
			bool onWhitespace;
			// A null hit means no item lies under the point. Otherwise the Nowhere flag from
			// HitTestInfo decides.
			if (axDorraFenShList1.HitTest(e.ax, e.ay) == null) {
				onWhitespace = true;
			} else {
				onWhitespace = (axDorraFenShList1.HitTestInfo(e.ax, e.ay).Nowhere);
			}
			if (e.aButton == 2) { // Right mouse button
				if (onWhitespace && (axDorraFenShList1.Selected == null)) {
					// The event's coordinates are relative to the list control. Adding the
					// control's Left and Top converts them to form coordinates for Show(this,
					// ...). For example, a click at (10, 20) in a control at (8, 24) shows the
					// menu at (18, 44).
					WhitespaceContextmenu.Show(this, new System.Drawing.Point((int)e.ax + axDorraFenShList1.Left, (int)e.ay + axDorraFenShList1.Top));
				}
			} 
		}

		private void axDorraFenShList1_OnFolderChanged(object sender, System.EventArgs e) {
			pathnameLabel.Text = axDorraFenShList1.Folder.PathName;
		}
	}
}
