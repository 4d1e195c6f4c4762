/*
 * Shows a fixed-size About box with the program name, the running assembly's version and the
 * AppEdition.LightEdition text, closed by one OK button.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace DialPad
{
	/// <summary>
	/// About box: the program's name, version and edition.
	/// </summary>
	public class FormDlgAbout : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Label labelName;
		private System.Windows.Forms.Label labelVersion;
		private System.Windows.Forms.Label labelEdition;
		/// <summary>
		/// Both Enter and Escape press it, since it is AcceptButton and CancelButton.
		/// </summary>
		private System.Windows.Forms.Button buttonOK;

		/// <summary>
		/// FormDlgAbout constructor.
		/// </summary>
		public FormDlgAbout()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Create the controls.
		/// </summary>
		private void InitializeComponent()
		{
			this.labelName = new System.Windows.Forms.Label();
			this.labelVersion = new System.Windows.Forms.Label();
			this.labelEdition = new System.Windows.Forms.Label();
			this.buttonOK = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// labelName
			// 
			this.labelName.Location = new System.Drawing.Point(15, 15);
			this.labelName.Name = "labelName";
			this.labelName.Size = new System.Drawing.Size(250, 20);
			this.labelName.Text = "Dial Pad";
			// 
			// labelVersion
			// 
			this.labelVersion.Location = new System.Drawing.Point(15, 40);
			this.labelVersion.Name = "labelVersion";
			this.labelVersion.Size = new System.Drawing.Size(250, 20);
			this.labelVersion.Text = "Version " + Assembly.GetExecutingAssembly().GetName().Version.ToString();
			// 
			// labelEdition
			// 
			this.labelEdition.Location = new System.Drawing.Point(15, 65);
			this.labelEdition.Name = "labelEdition";
			this.labelEdition.Size = new System.Drawing.Size(250, 20);
			this.labelEdition.Text = AppEdition.LightEdition;
			// 
			// buttonOK
			// 
			this.buttonOK.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.buttonOK.Location = new System.Drawing.Point(175, 95);
			this.buttonOK.Name = "buttonOK";
			this.buttonOK.Size = new System.Drawing.Size(90, 25);
			this.buttonOK.TabIndex = 0;
			this.buttonOK.Text = "OK";
			// 
			// FormDlgAbout
			// 
			this.AcceptButton = this.buttonOK;
			this.CancelButton = this.buttonOK;
			this.ClientSize = new System.Drawing.Size(280, 135);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.labelName,
																		  this.labelVersion,
																		  this.labelEdition,
																		  this.buttonOK});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "FormDlgAbout";
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
			this.Text = "About Dial Pad";
			this.ResumeLayout(false);
		}
	}
}
