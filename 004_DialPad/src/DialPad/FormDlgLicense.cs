/*
 * Compares the typed key with the key given to the constructor. A wrong key only shows a message
 * and leaves the dialog open for another try, while Later and Exit close it at once through their
 * preset results.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DialPad
{
	/// <summary>
	/// Licence dialog: Register gives Yes with the right key, Later gives No, Exit gives Cancel.
	/// </summary>
	public class FormDlgLicense : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Label labelMessage;
		private System.Windows.Forms.TextBox textLicenseKey;
		private System.Windows.Forms.Button buttonRegister;
		private System.Windows.Forms.Button buttonLater;
		private System.Windows.Forms.Button buttonExit;

		// The key this copy is registered with
		private string _licenseKey;

		/// <summary>
		/// FormDlgLicense constructor.
		/// </summary>
		/// <param name="licenseKey">The key to compare the typed key with</param>
		public FormDlgLicense(string licenseKey)
		{
			InitializeComponent();
			this._licenseKey = licenseKey;
		}

		/// <summary>
		/// [Button] Register
		/// </summary>
		/// <param name="sender">sender</param>
		/// <param name="e">e</param>
		private void buttonRegister_Click(object sender, System.EventArgs e)
		{
			// Plain case-sensitive string equality with no trimming, so a stray space or a
			// different letter case fails.
			if (this.textLicenseKey.Text == this._licenseKey) {
				// Setting DialogResult on a modal form closes it and makes ShowDialog return Yes.
				this.DialogResult = DialogResult.Yes;
				return;
			}

			// Stay open for another try
			string msg = "The license key is not correct.    ";
			// The form's DialogResult is left unset, so the dialog stays open.
			MessageBox.Show(msg, "Confirmation", MessageBoxButtons.OK, MessageBoxIcon.Information);
		}

		/// <summary>
		/// Create the controls.
		/// </summary>
		private void InitializeComponent()
		{
			this.labelMessage = new System.Windows.Forms.Label();
			this.textLicenseKey = new System.Windows.Forms.TextBox();
			this.buttonRegister = new System.Windows.Forms.Button();
			this.buttonLater = new System.Windows.Forms.Button();
			this.buttonExit = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// labelMessage
			// 
			this.labelMessage.Location = new System.Drawing.Point(15, 15);
			this.labelMessage.Name = "labelMessage";
			this.labelMessage.Size = new System.Drawing.Size(300, 20);
			this.labelMessage.Text = "Please enter your license key.";
			// 
			// textLicenseKey
			// 
			this.textLicenseKey.Location = new System.Drawing.Point(15, 40);
			this.textLicenseKey.Name = "textLicenseKey";
			this.textLicenseKey.Size = new System.Drawing.Size(300, 19);
			this.textLicenseKey.TabIndex = 0;
			// 
			// buttonRegister
			// 
			this.buttonRegister.Location = new System.Drawing.Point(15, 75);
			this.buttonRegister.Name = "buttonRegister";
			this.buttonRegister.Size = new System.Drawing.Size(90, 25);
			this.buttonRegister.TabIndex = 1;
			this.buttonRegister.Text = "Register";
			this.buttonRegister.Click += new System.EventHandler(this.buttonRegister_Click);
			// 
			// buttonLater
			// 
			this.buttonLater.DialogResult = System.Windows.Forms.DialogResult.No;
			this.buttonLater.Location = new System.Drawing.Point(120, 75);
			this.buttonLater.Name = "buttonLater";
			this.buttonLater.Size = new System.Drawing.Size(90, 25);
			this.buttonLater.TabIndex = 2;
			this.buttonLater.Text = "Later";
			// 
			// buttonExit
			// 
			this.buttonExit.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.buttonExit.Location = new System.Drawing.Point(225, 75);
			this.buttonExit.Name = "buttonExit";
			this.buttonExit.Size = new System.Drawing.Size(90, 25);
			this.buttonExit.TabIndex = 3;
			this.buttonExit.Text = "Exit";
			// 
			// FormDlgLicense
			// 
			this.AcceptButton = this.buttonRegister;
			this.CancelButton = this.buttonExit;
			this.ClientSize = new System.Drawing.Size(330, 115);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.labelMessage,
																		  this.textLicenseKey,
																		  this.buttonRegister,
																		  this.buttonLater,
																		  this.buttonExit});
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "FormDlgLicense";
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
			this.Text = "License";
			this.ResumeLayout(false);
		}
	}
}
