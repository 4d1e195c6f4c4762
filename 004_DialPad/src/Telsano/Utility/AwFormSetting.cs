using System;
using System.Drawing;
using System.Windows.Forms;
using Telsano.Setting;

namespace Telsano.Utility
{
	/// <summary>
	/// Keeps a form's place in the main settings file, in the section named after the form.
	/// </summary>
	public class AwFormSetting
	{
		/// <summary>
		/// Save the location of the form.
		/// </summary>
		/// <param name="form">Form</param>
		public void SaveLocation(Form form)
		{
			AwIni ini = new AwIni();
			ini.WriteValue(form.Name, "Left", form.Left.ToString());
			ini.WriteValue(form.Name, "Top", form.Top.ToString());
		}

		/// <summary>
		/// Restore the location of the form; with nothing stored it stays where it is.
		/// </summary>
		/// <param name="form">Form</param>
		public void RestoreLocation(Form form)
		{
			AwIni ini = new AwIni();
			int left;
			int top;
			if (Int32.TryParse(ini.GetValue(form.Name, "Left", ""), out left) && Int32.TryParse(ini.GetValue(form.Name, "Top", ""), out top)) {
				// Manual, so that the start position does not centre the form again after Load.
				form.StartPosition = FormStartPosition.Manual;
				form.Location = new Point(left, top);
			}
		}
	}
}
