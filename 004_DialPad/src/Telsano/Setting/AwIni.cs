using System;
using System.Collections;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace Telsano.Setting
{
	/// <summary>
	/// INI settings file: "[Section]" lines, each followed by its "key=value" lines.
	/// </summary>
	public class AwIni
	{
		// File path
		private string _path;

		/// <summary>
		/// Works on the program's main settings file, beside the exe and named after it.
		/// </summary>
		public AwIni() : this(Path.ChangeExtension(Application.ExecutablePath, ".ini"))
		{
		}

		/// <summary>
		/// Works on the given file.
		/// </summary>
		/// <param name="path">File path</param>
		public AwIni(string path)
		{
			this._path = path;
		}

		/// <summary>
		/// Get value.
		/// </summary>
		/// <param name="section">Section</param>
		/// <param name="key">Key</param>
		/// <param name="defaultValue">Returned when the file, the section or the key is missing</param>
		/// <returns>Stored value</returns>
		public string GetValue(string section, string key, string defaultValue)
		{
			ArrayList lines = this.readLines();
			int keyIdx = this.findKey(lines, this.findSection(lines, section), key);
			if (keyIdx < 0)
				return defaultValue;

			string line = (string)lines[keyIdx];
			return line.Substring(line.IndexOf('=') + 1);
		}

		/// <summary>
		/// Write value: replaces the key's line, or adds the key to its section, or adds the
		/// section. Every other line stays as it was.
		/// </summary>
		/// <param name="section">Section</param>
		/// <param name="key">Key</param>
		/// <param name="value">Value</param>
		public void WriteValue(string section, string key, string value)
		{
			ArrayList lines = this.readLines();
			int sectionIdx = this.findSection(lines, section);
			int keyIdx = this.findKey(lines, sectionIdx, key);
			if (0 <= keyIdx) {
				lines[keyIdx] = key + "=" + value;
			}
			else if (0 <= sectionIdx) {
				// Add after the section's last non-blank line.
				int lastIdx = sectionIdx;
				for (int idx = sectionIdx + 1; idx < lines.Count && !this.isSection((string)lines[idx]); idx++) {
					if (((string)lines[idx]).Trim().Length != 0)
						lastIdx = idx;
				}
				lines.Insert(lastIdx + 1, key + "=" + value);
			}
			else {
				lines.Add("[" + section + "]");
				lines.Add(key + "=" + value);
			}

			File.WriteAllLines(this._path, (string[])lines.ToArray(typeof(string)), Encoding.Default);
		}

		/// <summary>
		/// Read all lines, none when the file is missing.
		/// </summary>
		private ArrayList readLines()
		{
			if (!File.Exists(this._path))
				return new ArrayList();
			return new ArrayList(File.ReadAllLines(this._path, Encoding.Default));
		}

		/// <summary>
		/// Is the line a section header ?
		/// </summary>
		private bool isSection(string line)
		{
			return line.Trim().StartsWith("[");
		}

		/// <summary>
		/// Find the section header line.
		/// </summary>
		/// <returns>Line index, or -1</returns>
		private int findSection(ArrayList lines, string section)
		{
			for (int idx = 0; idx < lines.Count; idx++) {
				if (String.Compare(((string)lines[idx]).Trim(), "[" + section + "]", true) == 0)
					return idx;
			}
			return -1;
		}

		/// <summary>
		/// Find the key's line within the section that starts at sectionIdx.
		/// </summary>
		/// <returns>Line index, or -1</returns>
		private int findKey(ArrayList lines, int sectionIdx, string key)
		{
			if (sectionIdx < 0)
				return -1;
			for (int idx = sectionIdx + 1; idx < lines.Count && !this.isSection((string)lines[idx]); idx++) {
				string line = (string)lines[idx];
				int eqIdx = line.IndexOf('=');
				if (0 <= eqIdx && String.Compare(line.Substring(0, eqIdx).Trim(), key, true) == 0)
					return idx;
			}
			return -1;
		}
	}
}
