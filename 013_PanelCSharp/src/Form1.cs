/*
 * Hosts two ActiveX group panels in a Windows Forms window: one is anchored to all four edges so
 * it stretches with the form, and the other is docked along the bottom. Each panel's click and
 * mouse-down events call shared helpers that take the panel as an argument. A click steps the
 * panel's frame style forward, wrapping back to none after the last style. A mouse press with
 * button value 2 toggles the panel's background color.
 */
using System;

using System.Drawing;


using System.ComponentModel;

using System.Windows.Forms;



namespace Panel_CSharp

{
// **************************************************************************

// Demostrate how to use DorraFenGroup to create a panel in Your application

// **************************************************************************

	public class Form1 : System.Windows.Forms.Form

	{

		/// <summary>
		/// NextFrame compares against this style to wrap back to ptfsNone instead of stepping past
		/// it.
		/// </summary>
		private const welrelix.scpax.interop.TPTxFrameStyle LastFrameStyle = welrelix.scpax.interop.TPTxFrameStyle.ptfsVertEdge;

		private welrelix.scpax.AxDorraFenGroup axDorraFenGroup1;

		private welrelix.scpax.AxDorraFenGroup axDorraFenGroup2;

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

			// Managed components are released only on explicit disposal; the finalizer path goes
			// straight to the base class.
			if (disposing)

			{				

				if(components != null)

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

		this.axDorraFenGroup1 = new welrelix.scpax.AxDorraFenGroup();

		this.axDorraFenGroup2 = new welrelix.scpax.AxDorraFenGroup();

		((System.ComponentModel.ISupportInitialize)(this.axDorraFenGroup1)).BeginInit();

		((System.ComponentModel.ISupportInitialize)(this.axDorraFenGroup2)).BeginInit();

		this.SuspendLayout();

		// 

		// axDorraFenGroup1

		// 

		this.axDorraFenGroup1.Anchor = (((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 

			| System.Windows.Forms.AnchorStyles.Left) 

			| System.Windows.Forms.AnchorStyles.Right);

		this.axDorraFenGroup1.Location = new System.Drawing.Point(24, 8);

		this.axDorraFenGroup1.Name = "axDorraFenGroup1";

		this.axDorraFenGroup1.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenGroup1.OcxState")));

		this.axDorraFenGroup1.Size = new System.Drawing.Size(272, 160);

		this.axDorraFenGroup1.TabIndex = 0;
		  this.axDorraFenGroup1.OnMouseDown += new welrelix.scpax.IPTxGroupEvents_OnMouseDownEventHandler(this.axDorraFenGroup1_OnMouseDown);
		  this.axDorraFenGroup1.OnClick += new System.EventHandler(this.axDorraFenGroup1_OnClick);

		// 

		// axDorraFenGroup2

		// 

		this.axDorraFenGroup2.Dock = System.Windows.Forms.DockStyle.Bottom;

		this.axDorraFenGroup2.Location = new System.Drawing.Point(0, 181);

		this.axDorraFenGroup2.Name = "axDorraFenGroup2";

		this.axDorraFenGroup2.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axDorraFenGroup2.OcxState")));

		this.axDorraFenGroup2.Size = new System.Drawing.Size(320, 96);

		this.axDorraFenGroup2.TabIndex = 1;
		  this.axDorraFenGroup2.OnMouseDown += new welrelix.scpax.IPTxGroupEvents_OnMouseDownEventHandler(this.axDorraFenGroup2_OnMouseDown);
		  this.axDorraFenGroup2.OnClick += new System.EventHandler(this.axDorraFenGroup2_OnClick);

		// 

		// Form1

		// 

		this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);

		this.ClientSize = new System.Drawing.Size(320, 277);

		this.Controls.AddRange(new System.Windows.Forms.Control[] {

																	  this.axDorraFenGroup2,

																	  this.axDorraFenGroup1});

		this.Font = new System.Drawing.Font("Tahoma", 8F);

		this.Name = "Form1";

		this.Text = "DorraFenGroup Example";

		((System.ComponentModel.ISupportInitialize)(this.axDorraFenGroup1)).EndInit();

		((System.ComponentModel.ISupportInitialize)(this.axDorraFenGroup2)).EndInit();

		this.ResumeLayout(false);



	}

#endregion

/// <summary>
 /// The main entry point for the application.
 /// </summary>

		[STAThread]

		static void Main()

		{

			// Runs the message loop until the form closes, on the single-threaded apartment that
			// the attribute requests for the ActiveX controls.
			Application.Run(new Form1());

		}



		private void NextFrame(welrelix.scpax.AxDorraFenGroup aControl)

		{ 

			if (aControl.FrameStyle == LastFrameStyle)

			{

				aControl.FrameStyle = welrelix.scpax.interop.TPTxFrameStyle.ptfsNone;

			}

			else

			{

				// Adds one to the underlying enumeration value to reach the next style.
				aControl.FrameStyle = aControl.FrameStyle+1;

			}

		}



		private void ToggleColor(welrelix.scpax.AxDorraFenGroup aControl)

		{

			// Compares the colors' string forms, so any color other than Control, not only red,
			// switches back to Control.
			if (aControl.BackColor.ToString() == System.Drawing.SystemColors.Control.ToString())

			{

				aControl.BackColor = Color.Red;

			}

			else

			{

				aControl.BackColor = System.Drawing.SystemColors.Control;

			}

		}



		private void axDorraFenGroup1_OnClick(object sender, System.EventArgs e)

		{

			NextFrame(axDorraFenGroup1);

		}



		private void axDorraFenGroup2_OnClick(object sender, System.EventArgs e)

		{

			NextFrame(axDorraFenGroup2);

		}



		private void axDorraFenGroup1_OnMouseDown(object sender, welrelix.scpax.IPTxGroupEvents_OnMouseDownEvent e)

		{

			// Presses with any other button value leave the color unchanged.
			if (e.aButton == 2)

				ToggleColor(axDorraFenGroup1);		

		}



		private void axDorraFenGroup2_OnMouseDown(object sender, welrelix.scpax.IPTxGroupEvents_OnMouseDownEvent e)

		{

			if (e.aButton == 2)

				ToggleColor(axDorraFenGroup2);		

		}

	}

}
