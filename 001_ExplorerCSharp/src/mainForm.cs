/*
 * A Windows Forms explorer window that hosts three ActiveX shell controls (a combo, a tree and a
 * list) with a toolbar, two popup menus and a status bar. On load the combo is linked to the tree
 * and the tree to the list through their underlying COM objects. Toolbar buttons and menu items
 * either change the list's view style or run shell verbs. Cut, copy and delete go to the tree's
 * selected node when the tree has focus and to the list selection otherwise. Hints from both shell
 * controls show in the status bar, and the whitespace menu refreshes its checks and Paste state
 * each time it opens.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace Explorer_CSharp
{
	/// <summary>
	/// Summary description for mainForm.
	/// </summary>
	public class mainForm : System.Windows.Forms.Form
	{
		/// <summary>
		/// Holds the 24x24 toolbar images; the buttons' ImageIndex values (0 to 6) index into this
		/// stream, so reordering it changes which icon each button shows.
		/// </summary>
		internal System.Windows.Forms.ImageList imageList1;
		internal System.Windows.Forms.MenuItem WViewStyleMenuItem;
		internal System.Windows.Forms.MenuItem MenuItem3;
		internal System.Windows.Forms.MenuItem MenuItem5;
		internal System.Windows.Forms.MenuItem MenuItem1;
		internal System.Windows.Forms.MenuItem MenuItem6;
		internal System.Windows.Forms.StatusBar statusBar1;
		internal System.Windows.Forms.Panel panel1;
		private welrelix.scpax.AxDorraFenShCombo axDorraFenShCombo;
		internal System.Windows.Forms.ToolBar toolBar1;
		internal System.Windows.Forms.ToolBarButton goUpButton;
		internal System.Windows.Forms.ToolBarButton separator1;
		internal System.Windows.Forms.ToolBarButton cutButton;
		internal System.Windows.Forms.ToolBarButton copyButton;
		internal System.Windows.Forms.ToolBarButton pasteButton;
		internal System.Windows.Forms.ToolBarButton separator3;
		internal System.Windows.Forms.ToolBarButton deleteButton;
		internal System.Windows.Forms.ToolBarButton separator2;
		internal System.Windows.Forms.ToolBarButton favoritesButton;
		internal System.Windows.Forms.ToolBarButton detailsButton;
		internal System.Windows.Forms.Panel panel2;
		/// <summary>
		/// Parent of the list control; the whitespace menu is positioned in this panel's
		/// coordinates.
		/// </summary>
		internal System.Windows.Forms.Panel dorrafenShListContainer;
		private welrelix.scpax.AxDorraFenShList axDorraFenShList;
		private welrelix.scpax.AxDorraFenShTree axDorraFenShTree;
		internal System.Windows.Forms.MenuItem iconsMenuItem;
		internal System.Windows.Forms.MenuItem listMenuItem;
		internal System.Windows.Forms.MenuItem detailsMenuItem;
		internal System.Windows.Forms.MenuItem thumbnailsMenuItem;

		/// <summary>
		/// Items of the whitespace menu's View submenu; they share click handlers with the toolbar
		/// drop-down items, so both menus set the same ViewStyle.
		/// </summary>
		internal System.Windows.Forms.MenuItem wViewIconsMenuItem;
		internal System.Windows.Forms.MenuItem wViewListMenuItem;
		internal System.Windows.Forms.MenuItem wViewDetailsMenuItem;
		internal System.Windows.Forms.MenuItem wViewThumbnailsMenuItem;

		internal System.Windows.Forms.MenuItem wPasteMenuItem;
		internal System.Windows.Forms.MenuItem wNewFolderMenuItem;
		internal System.Windows.Forms.MenuItem wPropertiesMenuItem;

		internal System.Windows.Forms.ContextMenu viewStylesPopupMenu;
		internal System.Windows.Forms.ContextMenu whitespacePopupMenu;
		internal System.Windows.Forms.Splitter splitter1;
		private System.ComponentModel.IContainer components;

		public mainForm()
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
				if( components != null )
					components.Dispose();
			}
			base.Dispose( disposing );
		}
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		#region Generated Code
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(mainForm));
            this.imageList1 = new System.Windows.Forms.ImageList(this.components);
            this.statusBar1 = new System.Windows.Forms.StatusBar();
            this.panel1 = new System.Windows.Forms.Panel();
            this.axDorraFenShCombo = new welrelix.scpax.AxDorraFenShCombo();
            this.toolBar1 = new System.Windows.Forms.ToolBar();
            this.goUpButton = new System.Windows.Forms.ToolBarButton();
            this.separator1 = new System.Windows.Forms.ToolBarButton();
            this.cutButton = new System.Windows.Forms.ToolBarButton();
            this.copyButton = new System.Windows.Forms.ToolBarButton();
            this.pasteButton = new System.Windows.Forms.ToolBarButton();
            this.separator3 = new System.Windows.Forms.ToolBarButton();
            this.deleteButton = new System.Windows.Forms.ToolBarButton();
            this.separator2 = new System.Windows.Forms.ToolBarButton();
            this.favoritesButton = new System.Windows.Forms.ToolBarButton();
            this.detailsButton = new System.Windows.Forms.ToolBarButton();
            this.viewStylesPopupMenu = new System.Windows.Forms.ContextMenu();
            this.iconsMenuItem = new System.Windows.Forms.MenuItem();
            this.listMenuItem = new System.Windows.Forms.MenuItem();
            this.detailsMenuItem = new System.Windows.Forms.MenuItem();
            this.thumbnailsMenuItem = new System.Windows.Forms.MenuItem();
            this.whitespacePopupMenu = new System.Windows.Forms.ContextMenu();
            this.WViewStyleMenuItem = new System.Windows.Forms.MenuItem();
            this.wViewIconsMenuItem = new System.Windows.Forms.MenuItem();
            this.wViewListMenuItem = new System.Windows.Forms.MenuItem();
            this.wViewDetailsMenuItem = new System.Windows.Forms.MenuItem();
            this.wViewThumbnailsMenuItem = new System.Windows.Forms.MenuItem();
            this.MenuItem3 = new System.Windows.Forms.MenuItem();
            this.wPasteMenuItem = new System.Windows.Forms.MenuItem();
            this.MenuItem5 = new System.Windows.Forms.MenuItem();
            this.MenuItem1 = new System.Windows.Forms.MenuItem();
            this.wNewFolderMenuItem = new System.Windows.Forms.MenuItem();
            this.MenuItem6 = new System.Windows.Forms.MenuItem();
            this.wPropertiesMenuItem = new System.Windows.Forms.MenuItem();
            this.panel2 = new System.Windows.Forms.Panel();
            this.dorrafenShListContainer = new System.Windows.Forms.Panel();
            this.axDorraFenShList = new welrelix.scpax.AxDorraFenShList();
            this.splitter1 = new System.Windows.Forms.Splitter();
            this.axDorraFenShTree = new welrelix.scpax.AxDorraFenShTree();
            this.panel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShCombo)).BeginInit();
            this.panel2.SuspendLayout();
            this.dorrafenShListContainer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShTree)).BeginInit();
            this.SuspendLayout();
            // 
            // imageList1
            // 
            this.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit;
            this.imageList1.ImageSize = new System.Drawing.Size(24, 24);
            this.imageList1.ImageStream = ((System.Windows.Forms.ImageListStreamer)(resources.GetObject("imageList1.ImageStream")));
            this.imageList1.TransparentColor = System.Drawing.Color.Magenta;
            // 
            // statusBar1
            // 
            this.statusBar1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.statusBar1.Location = new System.Drawing.Point(0, 343);
            this.statusBar1.Name = "statusBar1";
            this.statusBar1.Size = new System.Drawing.Size(512, 22);
            this.statusBar1.TabIndex = 7;
            this.statusBar1.Text = "Right-click an icon and see menu hints here";
            // 
            // panel1
            // 
            this.panel1.Controls.AddRange(new System.Windows.Forms.Control[] {
                                                                                 this.axDorraFenShCombo,
                                                                                 this.toolBar1});
            this.panel1.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(512, 40);
            this.panel1.TabIndex = 8;
            // 
            // axDorraFenShCombo
            // 
            this.axDorraFenShCombo.ContainingControl = this;
            this.axDorraFenShCombo.Enabled = true;
            this.axDorraFenShCombo.Location = new System.Drawing.Point(0, 8);
            this.axDorraFenShCombo.Name = "axDorraFenShCombo";
            this.axDorraFenShCombo.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShCombo.OcxState")));
            this.axDorraFenShCombo.Size = new System.Drawing.Size(216, 22);
            this.axDorraFenShCombo.TabIndex = 7;
            // 
            // toolBar1
            // 
            this.toolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat;
            this.toolBar1.Buttons.AddRange(new System.Windows.Forms.ToolBarButton[] {
                                                                                        this.goUpButton,
                                                                                        this.separator1,
                                                                                        this.cutButton,
                                                                                        this.copyButton,
                                                                                        this.pasteButton,
                                                                                        this.separator3,
                                                                                        this.deleteButton,
                                                                                        this.separator2,
                                                                                        this.favoritesButton,
                                                                                        this.detailsButton});
            this.toolBar1.ButtonSize = new System.Drawing.Size(24, 24);
            this.toolBar1.Divider = false;
            this.toolBar1.Dock = System.Windows.Forms.DockStyle.None;
            this.toolBar1.DropDownArrows = true;
            this.toolBar1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.toolBar1.ImageList = this.imageList1;
            this.toolBar1.Location = new System.Drawing.Point(224, 5);
            this.toolBar1.Name = "toolBar1";
            this.toolBar1.ShowToolTips = true;
            this.toolBar1.Size = new System.Drawing.Size(280, 31);
            this.toolBar1.TabIndex = 6;
            this.toolBar1.Tag = "";
            this.toolBar1.ButtonClick += new System.Windows.Forms.ToolBarButtonClickEventHandler(this.toolBar1_ButtonClick);
            // 
            // goUpButton
            // 
            this.goUpButton.ImageIndex = 0;
            this.goUpButton.ToolTipText = "Go Up";
            // 
            // separator1
            // 
            this.separator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator;
            // 
            // cutButton
            // 
            this.cutButton.ImageIndex = 3;
            this.cutButton.ToolTipText = "Cut";
            // 
            // copyButton
            // 
            this.copyButton.ImageIndex = 4;
            this.copyButton.ToolTipText = "Copy";
            // 
            // pasteButton
            // 
            this.pasteButton.ImageIndex = 5;
            this.pasteButton.ToolTipText = "Paste";
            // 
            // separator3
            // 
            this.separator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator;
            // 
            // deleteButton
            // 
            this.deleteButton.ImageIndex = 1;
            this.deleteButton.ToolTipText = "Delete";
            // 
            // separator2
            // 
            this.separator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator;
            // 
            // favoritesButton
            // 
            this.favoritesButton.ImageIndex = 6;
            this.favoritesButton.ToolTipText = "Favorites";
            // 
            // detailsButton
            // 
            this.detailsButton.DropDownMenu = this.viewStylesPopupMenu;
            this.detailsButton.ImageIndex = 2;
            this.detailsButton.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton;
            this.detailsButton.ToolTipText = "Details";
            // 
            // viewStylesPopupMenu
            // 
            this.viewStylesPopupMenu.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
                                                                                                this.iconsMenuItem,
                                                                                                this.listMenuItem,
                                                                                                this.detailsMenuItem,
                                                                                                this.thumbnailsMenuItem});
            this.viewStylesPopupMenu.Popup += new System.EventHandler(this.viewStylesPopupMenu_Popup);
            // 
            // iconsMenuItem
            // 
            this.iconsMenuItem.Index = 0;
            this.iconsMenuItem.RadioCheck = true;
            this.iconsMenuItem.Text = "&Icons";
            this.iconsMenuItem.Click += new System.EventHandler(this.iconsMenuItem_Click);
            // 
            // listMenuItem
            // 
            this.listMenuItem.Index = 1;
            this.listMenuItem.RadioCheck = true;
            this.listMenuItem.Text = "&List";
            this.listMenuItem.Click += new System.EventHandler(this.listMenuItem_Click);
            // 
            // detailsMenuItem
            // 
            this.detailsMenuItem.Index = 2;
            this.detailsMenuItem.RadioCheck = true;
            this.detailsMenuItem.Text = "&Details";
            this.detailsMenuItem.Click += new System.EventHandler(this.detailsMenuItem_Click);
            // 
            // thumbnailsMenuItem
            // 
            this.thumbnailsMenuItem.Index = 3;
            this.thumbnailsMenuItem.RadioCheck = true;
            this.thumbnailsMenuItem.Text = "&Thumbnails";
            this.thumbnailsMenuItem.Click += new System.EventHandler(this.thumbnailsMenuItem_Click);
            // 
            // whitespacePopupMenu
            // 
            this.whitespacePopupMenu.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
                                                                                                this.WViewStyleMenuItem,
                                                                                                this.MenuItem3,
                                                                                                this.wPasteMenuItem,
                                                                                                this.MenuItem5,
                                                                                                this.MenuItem1,
                                                                                                this.MenuItem6,
                                                                                                this.wPropertiesMenuItem});
            this.whitespacePopupMenu.Popup += new System.EventHandler(this.whitespacePopupMenu_Popup);
            // 
            // WViewStyleMenuItem
            // 
            this.WViewStyleMenuItem.Index = 0;
            this.WViewStyleMenuItem.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
                                                                                               this.wViewIconsMenuItem,
                                                                                               this.wViewListMenuItem,
                                                                                               this.wViewDetailsMenuItem,
                                                                                               this.wViewThumbnailsMenuItem});
            this.WViewStyleMenuItem.Text = "&View";
            // 
            // wViewIconsMenuItem
            // 
            this.wViewIconsMenuItem.Index = 0;
            this.wViewIconsMenuItem.RadioCheck = true;
            this.wViewIconsMenuItem.Text = "&Icons";
            this.wViewIconsMenuItem.Click += new System.EventHandler(this.iconsMenuItem_Click);
            // 
            // wViewListMenuItem
            // 
            this.wViewListMenuItem.Index = 1;
            this.wViewListMenuItem.RadioCheck = true;
            this.wViewListMenuItem.Text = "&List";
            this.wViewListMenuItem.Click += new System.EventHandler(this.listMenuItem_Click);
            // 
            // wViewDetailsMenuItem
            // 
            this.wViewDetailsMenuItem.Index = 2;
            this.wViewDetailsMenuItem.RadioCheck = true;
            this.wViewDetailsMenuItem.Text = "&Details";
            this.wViewDetailsMenuItem.Click += new System.EventHandler(this.detailsMenuItem_Click);
            // 
            // wViewThumbnailsMenuItem
            // 
            this.wViewThumbnailsMenuItem.Index = 3;
            this.wViewThumbnailsMenuItem.RadioCheck = true;
            this.wViewThumbnailsMenuItem.Text = "&Thumbnails";
            this.wViewThumbnailsMenuItem.Click += new System.EventHandler(this.thumbnailsMenuItem_Click);
            // 
            // MenuItem3
            // 
            this.MenuItem3.Index = 1;
            this.MenuItem3.Text = "-";
            // 
            // wPasteMenuItem
            // 
            this.wPasteMenuItem.Index = 2;
            this.wPasteMenuItem.Text = "&Paste";
            this.wPasteMenuItem.Click += new System.EventHandler(this.wPasteMenuItem_Click);
            // 
            // MenuItem5
            // 
            this.MenuItem5.Index = 3;
            this.MenuItem5.Text = "-";
            // 
            // MenuItem1
            // 
            this.MenuItem1.Index = 4;
            this.MenuItem1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
                                                                                      this.wNewFolderMenuItem});
            this.MenuItem1.Text = "&New";
            // 
            // wNewFolderMenuItem
            // 
            this.wNewFolderMenuItem.Index = 0;
            this.wNewFolderMenuItem.Text = "&Folder";
            this.wNewFolderMenuItem.Click += new System.EventHandler(this.wNewFolderMenuItem_Click);
            // 
            // MenuItem6
            // 
            this.MenuItem6.Index = 5;
            this.MenuItem6.Text = "-";
            // 
            // wPropertiesMenuItem
            // 
            this.wPropertiesMenuItem.Index = 6;
            this.wPropertiesMenuItem.Text = "P&roperties";
            this.wPropertiesMenuItem.Click += new System.EventHandler(this.wPropertiesMenuItem_Click);
            // 
            // panel2
            // 
            this.panel2.Controls.AddRange(new System.Windows.Forms.Control[] {
                                                                                 this.dorrafenShListContainer,
                                                                                 this.splitter1,
                                                                                 this.axDorraFenShTree});
            this.panel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel2.Font = new System.Drawing.Font("Tahoma", 8F);
            this.panel2.Location = new System.Drawing.Point(0, 40);
            this.panel2.Name = "panel2";
            this.panel2.Size = new System.Drawing.Size(512, 303);
            this.panel2.TabIndex = 9;
            // 
            // dorrafenShListContainer
            // 
            this.dorrafenShListContainer.Controls.AddRange(new System.Windows.Forms.Control[] {
                                                                                             this.axDorraFenShList});
            this.dorrafenShListContainer.Dock = System.Windows.Forms.DockStyle.Fill;
            this.dorrafenShListContainer.Location = new System.Drawing.Point(208, 0);
            this.dorrafenShListContainer.Name = "dorrafenShListContainer";
            this.dorrafenShListContainer.Size = new System.Drawing.Size(304, 303);
            this.dorrafenShListContainer.TabIndex = 9;
            // 
            // axDorraFenShList
            // 
            this.axDorraFenShList.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.axDorraFenShList.ContainingControl = this;
            this.axDorraFenShList.Name = "axDorraFenShList";
            this.axDorraFenShList.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShList.OcxState")));
            this.axDorraFenShList.Size = new System.Drawing.Size(304, 303);
            this.axDorraFenShList.TabIndex = 12;
            this.axDorraFenShList.OnPopupHint += new welrelix.scpax.IPTxShListEvents_OnPopupHintEventHandler(this.axDorraFenShList_OnPopupHint);
            this.axDorraFenShList.OnMouseDown += new welrelix.scpax.IPTxShListEvents_OnMouseDownEventHandler(this.axDorraFenShList_OnMouseDown);
            // 
            // splitter1
            // 
            this.splitter1.Location = new System.Drawing.Point(200, 0);
            this.splitter1.Name = "splitter1";
            this.splitter1.Size = new System.Drawing.Size(8, 303);
            this.splitter1.TabIndex = 8;
            this.splitter1.TabStop = false;
            // 
            // axDorraFenShTree
            // 
            this.axDorraFenShTree.ContainingControl = this;
            this.axDorraFenShTree.Dock = System.Windows.Forms.DockStyle.Left;
            this.axDorraFenShTree.Name = "axDorraFenShTree";
            this.axDorraFenShTree.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenShTree.OcxState")));
            this.axDorraFenShTree.Size = new System.Drawing.Size(200, 303);
            this.axDorraFenShTree.TabIndex = 0;
            this.axDorraFenShTree.OnPopupHint += new welrelix.scpax.IPTxShTreeEvents_OnPopupHintEventHandler(this.axDorraFenShTree_OnPopupHint);
            // 
            // mainForm
            // 
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
            this.ClientSize = new System.Drawing.Size(512, 365);
            this.Controls.AddRange(new System.Windows.Forms.Control[] {
                                                                          this.panel2,
                                                                          this.panel1,
                                                                          this.statusBar1});
            this.MinimumSize = new System.Drawing.Size(520, 392);
            this.Name = "mainForm";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Shell Control Pack ActiveX C# Example";
            this.Load += new System.EventHandler(this.mainForm_Load);
            this.panel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShCombo)).EndInit();
            this.panel2.ResumeLayout(false);
            this.dorrafenShListContainer.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShList)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.axDorraFenShTree)).EndInit();
            this.ResumeLayout(false);

        }
		#endregion

		/// <summary>
		/// The main entry point for the application.
		/// </summary>
		[STAThread]
		static void Main() 
		{
			Application.Run(new mainForm());
		}

		//
		// initialize application
		//
		private void mainForm_Load(object sender, System.EventArgs e)
		{
			// Linking needs the underlying COM objects from GetOcx, which exist once the controls
			// have been created, so this runs on Load rather than in the constructor.
			axDorraFenShCombo.ShTree = (welrelix.scpax.interop.DorraFenShTree)axDorraFenShTree.GetOcx();
			axDorraFenShTree.ShList = (welrelix.scpax.interop.DorraFenShList)axDorraFenShList.GetOcx();
		}

		//
		// show a popup hint in tree view
		//
		private void axDorraFenShTree_OnPopupHint(object sender, welrelix.scpax.IPTxShTreeEvents_OnPopupHintEvent e)
		{
			// Tree and list hints share one status bar, so the last hint raised by either control
			// is the one shown.
			statusBar1.Text = e.aHint;
		}

		//
		// show a popup hint in list view
		//
		private void axDorraFenShList_OnPopupHint(object sender, welrelix.scpax.IPTxShListEvents_OnPopupHintEvent e)
		{
			statusBar1.Text = e.aHint;
		}

		//
		// utility function, puts a check next to a view style in a popup menu
		//
		private void checkViewStyleMenuItem(ref MenuItem aDetails, ref MenuItem aList,
			ref MenuItem aIcons, ref MenuItem aThumbnails)
		{
			// Each item is checked only if ViewStyle equals its style, so one item is checked for
			// these four styles and none for any other value.
			aDetails.Checked = (axDorraFenShList.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsReport);
			aList.Checked = (axDorraFenShList.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsList);
			aIcons.Checked = (axDorraFenShList.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsIcon);
			aThumbnails.Checked = (axDorraFenShList.ViewStyle == welrelix.scpax.interop.TPTxViewStyle.ptvsThumbnails);
		}

		//
		// popup menu is about to show
		//
		private void viewStylesPopupMenu_Popup(object sender, System.EventArgs e)
		{
			checkViewStyleMenuItem(ref detailsMenuItem, ref listMenuItem, ref iconsMenuItem, ref thumbnailsMenuItem);
		}


    /// <summary>
    /// The toolbar drop-down item and the whitespace View submenu item both call each of these four
    /// handlers.
    /// </summary>
    void detailsMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsReport;
    }

    void listMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsList;
    }

    void iconsMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsIcon;
    }

    void thumbnailsMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsThumbnails;
    }

    void whitespacePopupMenu_Popup(object sender, System.EventArgs e)
    {
      checkViewStyleMenuItem(ref wViewDetailsMenuItem, ref wViewListMenuItem, ref wViewIconsMenuItem, ref wViewThumbnailsMenuItem);
      // GetDataObject can return null; the null-conditional then yields null, which is not equal
      // to true, so Paste is disabled. Paste is enabled only when the clipboard holds file-drop
      // data, with conversion allowed.
      wPasteMenuItem.Enabled = Clipboard.GetDataObject()?.GetDataPresent(DataFormats.FileDrop, true) == true;
    }

    void wPasteMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.DoCommandForFolder("paste");
    }

    void wPropertiesMenuItem_Click(object sender, System.EventArgs e)
    {
      axDorraFenShList.DoCommandForFolder("properties");
    }

    void wNewFolderMenuItem_Click(object sender, System.EventArgs e)
    {
      // A new folder is created in the tree when it has focus and in the list otherwise.
      if (axDorraFenShTree.Focused)
      {
        axDorraFenShTree.CreateNewFolder(true);
      }
      else
      {
        axDorraFenShList.CreateNewFolder(true);
      }
    }

    void axDorraFenShList_OnMouseDown(object sender, welrelix.scpax.IPTxShListEvents_OnMouseDownEvent e)
    {
      // The point counts as empty when HitTest finds no item or HitTestInfo reports Nowhere.
      bool fNoItem = (axDorraFenShList.HitTest(e.ax, e.ay) == null) || 
        (axDorraFenShList.HitTestInfo(e.ax, e.ay).Nowhere);
      // Only a mouse-down with button value 2 can open the whitespace menu.
      if (e.aButton == 2) 
      {
        // The menu opens only when there is no item under the pointer and nothing is selected;
        // otherwise this handler does nothing.
        if (fNoItem && (axDorraFenShList.Selected == null) )
        {
          // The list's offset is added to convert list coordinates into container coordinates. For
          // example, with the list at (0,0), a press at (30,40) opens the menu at (30,40) in the
          // container.
          whitespacePopupMenu.Show(dorrafenShListContainer, new System.Drawing.Point(
            System.Convert.ToInt32(e.ax) + axDorraFenShList.Left,
            System.Convert.ToInt32(e.ay) + axDorraFenShList.Top));
        }
      }
    }

    /// <summary>
    /// Sends a shell verb to the tree's selected node when the tree has focus, and to every
    /// selected list item otherwise.
    /// </summary>
    void invokeVerb(string aVerb)
    {
      if (axDorraFenShTree.Focused)
      {
        axDorraFenShTree.SelectedNode.DoCommand(aVerb);
      }
      else
      {
        axDorraFenShList.DoCommandForAllSelected(aVerb);
      }
    }

    private void toolBar1_ButtonClick(object sender, System.Windows.Forms.ToolBarButtonClickEventArgs e)
    {
      if (e.Button == goUpButton) 
      {
        axDorraFenShList.GoUp(1);
      }
      else if (e.Button == deleteButton) 
      {
        invokeVerb("delete");

      } 
      else if (e.Button == cutButton) 
      {
        invokeVerb("cut");

      } 
      else if (e.Button == copyButton) 
      {
        invokeVerb("copy");

      } 
      else if (e.Button == pasteButton) 
      {
        // Unlike cut, copy and delete, paste always targets the list's current folder and never
        // the tree, whatever has focus.
        axDorraFenShList.DoCommandForFolder("paste");

      } 
      else if (e.Button == favoritesButton) 
      {
        // Sets the list's folder to the Favorites special folder by its CSIDL.
        axDorraFenShList.Folder.CSIDL = welrelix.scpax.interop.TPTxCSIDL.csidlFavorites;
      } 
      else if (e.Button == detailsButton) 
      {
        // Clicking the button face cycles the view Icon → List → Report → Thumbnails → Icon; any
        // style outside the first three, Thumbnails included, goes back to Icon. The drop-down
        // arrow opens viewStylesPopupMenu instead.
        switch (axDorraFenShList.ViewStyle) 
        {
          case welrelix.scpax.interop.TPTxViewStyle.ptvsIcon :
            axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsList;
            break;

          case welrelix.scpax.interop.TPTxViewStyle.ptvsList :
            axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsReport;
            break;

          case welrelix.scpax.interop.TPTxViewStyle.ptvsReport :
            axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsThumbnails;
            break;

          default :
            axDorraFenShList.ViewStyle = welrelix.scpax.interop.TPTxViewStyle.ptvsIcon;
            break;
        }
      }
    }
	}
}
