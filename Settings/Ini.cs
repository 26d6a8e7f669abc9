/*
 * Keeps an INI-style settings file in memory as a list of raw text lines and reads and writes keys
 * against that list. Load replaces the list with the file's lines. The getters scan the list for a
 * "[Section]" header and then for a "key=value" line. Every public write edits the list and then
 * calls Save, which rewrites the whole file. The Windows Forms helpers map a control's text,
 * checked state or font to keys in a section, "Settings" unless another is given.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
using System.Drawing;

namespace Settings
{
    public class Ini
    {
        /// <summary>
        /// Only the property below reads or writes this flag; reading and saving go by the
        /// encodings chosen in WriteSafeReadAllLines and Save.
        /// </summary>
        private bool _Unicode = false;

        /// <summary>
        /// One entry per file line, kept verbatim (comments and blank lines included), so Save
        /// writes back every line it did not edit in the same order.
        /// </summary>
        private List<string> IniLines = new List<string>();
        private string _Path = string.Empty;

        public Ini(string filename)
        {
            _Path = filename;
            Load();
        }
        public Ini()
        {
            _Path = null;
        }
        public bool Unicode
        {
            get { return _Unicode; }
            set { _Unicode = value; }
        }
        public string Path
        {
            get { return _Path; }
            set { _Path = value; }
        }

        #region CACHING

        /// <summary>
        /// Reads a file that another process may hold open for writing, since FileShare.ReadWrite
        /// does not block on that. UTF-8 is the fallback, and StreamReader still follows a
        /// byte-order mark if the file has one.
        /// </summary>
        public string[] WriteSafeReadAllLines(String path, Encoding encoding = null)
        {
            if (encoding == null)
                encoding = Encoding.UTF8;

            using (var stream = new FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var sr = new StreamReader(stream, encoding))
            {
                List<string> file = new List<string>();
                while (!sr.EndOfStream)
                    file.Add(sr.ReadLine());
                return file.ToArray();
            }
        }

        /// <summary>
        /// Clearing first means a missing file (or a null Path, for which File.Exists is false)
        /// leaves an empty list rather than stale lines.
        /// </summary>
        public void Load()
        {
            IniLines.Clear();

            if (!File.Exists(_Path))
                return;

            IniLines.AddRange(WriteSafeReadAllLines(_Path));
        }

        /// <summary>
        /// Path must be set first; File.WriteAllLines throws on a null path.
        /// </summary>
        public void Save()
        {
            File.WriteAllLines(_Path, IniLines.ToArray());
        }

        #endregion

        #region Getters

        /// <summary>
        /// Section and key names match case-insensitively but are not trimmed, so "name = x" is
        /// stored under the key "name " and won't match "name". Only the first matching section is
        /// searched: the next header ends the search with the default. A line like "a=b=c" splits
        /// at the first '=' and returns "b=c". If an exception is caught, the result is null rather
        /// than the default.
        /// </summary>
        private string GetValue(string SectionName, string Key, string _default)
        {
            bool sectionCorrect = false;
            try
            {
                foreach (string line in IniLines)
                {
                    if (!sectionCorrect)
                    {
                        if (line.StartsWith("["))
                        {
                            // For "[Main]" the split gives "", "Main", "", so a well-formed header
                            // yields exactly three parts; "[a[b]]" yields more and is skipped.
                            string[] section = line.Split('[', ']');
                            if (section.Length == 3 && section[1].ToLower() == SectionName.ToLower())
                            {
                                sectionCorrect = true;
                            }
                        }
                    }
                    else
                    {
                        if (line.StartsWith("["))
                            return _default;
                        else
                        {
                            string[] key = line.Split(new char[] { '=' }, 2);
                            if (key.Length == 2 && key[0].ToLower() == Key.ToLower())
                            {
                                return key[1];
                            }
                        }
                    }
                }
                return _default;
            }
            catch (Exception) { }
            return null;
        }

        /// <summary>
        /// Unlike GetValue, every header is checked here, so pairs from several sections with the
        /// same name are combined in file order. The result is an N-by-2 array of key and value,
        /// with zero rows if the section is absent.
        /// </summary>
        public string[,] GetSection(string SectionName)
        {
            List<string[]> pairs = new List<string[]>();
            bool sectionCorrect = false;
            foreach (string line in IniLines)
            {
                if (line.StartsWith("["))
                {
                    string[] section = line.Split('[', ']');
                    sectionCorrect = section.Length == 3 && section[1].ToLower() == SectionName.ToLower();
                }
                else if (sectionCorrect)
                {
                    string[] key = line.Split(new char[] { '=' }, 2);
                    if (key.Length == 2) pairs.Add(key);
                }
            }
            string[,] result = new string[pairs.Count, 2];
            for (int i = 0; i < pairs.Count; i++)
            {
                result[i, 0] = pairs[i][0];
                result[i, 1] = pairs[i][1];
            }
            return result;
        }

        /// <summary>
        /// Names come back in file order as written, with their original case, and duplicate
        /// headers are listed once each.
        /// </summary>
        public string[] GetSections()
        {
            List<string> sections = new List<string>();
            foreach (string line in IniLines)
            {
                string[] section = line.Split('[', ']');
                if (line.StartsWith("[") && section.Length == 3) sections.Add(section[1]);
            }
            return sections.ToArray();
        }

        public void EraseSection(string section)
        {
            bool sectionFound = false;
            bool secFound = false;

            int iniLine = -1;
            int nextSec = -1;
            try
            {
                for (int i = 0; i < IniLines.Count; i++)
                {
                    string line = IniLines[i];

                    if (line.StartsWith("["))
                    {
                        string[] sec = line.Split('[', ']');
                        if (sec.Length == 3 && sec[1].ToLower() == section.ToLower())
                        {
                            sectionFound = true;
                            secFound = true;
                            iniLine = i;
                            continue;
                        }
                    }

                    if (sectionFound && line.StartsWith("["))
                    {
                        nextSec = i - 1;
                        break;
                    }
                }

                if (secFound)
                {
                    if (nextSec == -1) nextSec = IniLines.Count - 1;

                    // Removing from the highest index down keeps the indices still to be removed
                    // valid; each removed line is also echoed to the console.
                    for (int i = nextSec; i >= iniLine; i--)
                    {
                        Console.WriteLine(IniLines[i]);
                        IniLines.RemoveAt(i);
                    }
                }
            }
            catch (Exception) { }
            Save();
        }

        /// <summary>
        /// Replaces the first matching key in any section with the given name, writing the key with
        /// the caller's casing. If the section exists but lacks the key, the pair goes directly
        /// under the last matching header. Otherwise a new header and pair are appended at the end.
        /// The result is true on every path.
        /// </summary>
        private bool SetValue(string SectionName, string Key, string Value)
        {
            bool sectionCorrect = false;
            bool secFound = false;
            int iniLine = -1;

            try
            {

                for (int i = 0; i < IniLines.Count; i++)
                {

                    string line = IniLines[i];

                    if (line.StartsWith("["))
                    {
                        string[] section = line.Split('[', ']');
                        if (section.Length == 3 && section[1].ToLower() == SectionName.ToLower())
                        {
                            sectionCorrect = true;
                            secFound = true;
                            iniLine = i;
                            continue;
                        }
                        // Any other header closes the matching section, so keys below it are not
                        // touched.
                        sectionCorrect = false;
                    }

                    if (sectionCorrect)
                    {
                        string[] key = line.Split(new char[] { '=' }, 2);
                        if (key.Length == 2 && key[0].ToLower() == Key.ToLower())
                        {
                            IniLines[i] = string.Format("{0}={1}", Key, Value);
                            return true;
                        }
                    }
                }
                if (!secFound)
                {
                    IniLines.Add(string.Format("[{0}]", SectionName));
                    IniLines.Add(string.Format("{0}={1}", Key, Value));
                } else
                {
                    IniLines.Insert(iniLine + 1, Key + "=" + Value);
                }
            }
            catch (Exception) { }
            return true;
        }
        #endregion
        #region PersonalSettings

        /// <summary>
        /// Each write saves the whole file at once, so a batch of writes rewrites it once per call.
        /// </summary>
        public void WriteString(string section, string key, string value)
        {
            SetValue(section, key, value);
            Save();
        }
        public string ReadString(string section, string key, string _default)
        {
            return GetString(section, key, _default);
        }
        public string GetString(string section, string key, string _default)
        {
            return GetValue(section, key, _default);
        }
        public bool ReadBool(string section, string key, bool _default)
        {
            return GetBoolean(section, key, _default);
        }
        /// <summary>
        /// Booleans are stored as "0" or "1": any nonzero integer reads as true. Text that is not
        /// an integer, such as "true", makes Convert.ToInt32 throw a FormatException.
        /// </summary>
        public bool GetBoolean(string section, string key, bool _default)
        {
            return Convert.ToBoolean(Convert.ToInt32(GetValue(section, key, (Convert.ToInt32(_default)).ToString())));
        }
        public int ReadInteger(string section, string key, int _default)
        {
            // The default goes through GetValue as text and is parsed back, so a missing key
            // returns it unchanged.
            return Convert.ToInt32(GetValue(section, key, (Convert.ToInt32(_default)).ToString()));
        }
        #endregion
        #region LWrite
        public void WriteInteger(string section, string key, int value)
        {
            SetValue(section, key, value.ToString());
            Save();
        }
        public void WriteBool(string section, string key, bool value)
        {
            SetValue(section, key, Convert.ToInt32(value).ToString());
            Save();
        }
        #endregion

        #region Extensions

        public bool Setting(string setting, bool _default)
        {
            return ReadBool("Settings", setting, _default);
        }
        public string Setting(string setting, string _default)
        {
            return ReadString("Settings", setting, _default);
        }
        public int Setting(string setting, int _default)
        {
            return ReadInteger("Settings", setting, _default);
        }
        /// <summary>
        /// The overloads funnel into the string version: a bool default becomes 0 or 1, then its
        /// text. This one passes an empty default, which checkboxes and radio buttons treat as "0".
        /// </summary>
        public bool LoadSetting(string setting, object control)
        {
            return LoadSetting(setting, control, "Settings", string.Empty);
        }
        public bool LoadSetting(string setting, object control, string section, bool _default)
        {
            return LoadSetting(setting, control, section, Convert.ToInt32(_default));
        }
        public bool LoadSetting(string setting, object control, string section, int _default)
        {
            return LoadSetting(setting, control, section, _default.ToString());
        }
        public bool LoadSetting(string setting, object control, string _default)
        {
            return LoadSetting(setting, control, "Settings", _default);
        }
        public bool LoadSetting(string setting, object control, bool _default)
        {
            return LoadSetting(setting, control, "Settings", _default);
        }
        /// <summary>
        /// Handles Form, ComboBox, TextBox, CheckBox, RadioButton, ToolStripMenuItem and
        /// FontDialog. Any other type is reported on the console and gives false.
        /// </summary>
        public bool LoadSetting(string setting, object control, string section, string _default)
        {
            if (control is Form)
            {
                Form f = control as Form;
                f.Text = ReadString(section, setting, _default);
            }
            else if (control is ComboBox)
            {
                ComboBox c = control as ComboBox;
                string psz = ReadString(section, setting, _default);
                // A stored value that matches an item, ignoring case, selects that item; otherwise
                // it is put in the box as free text.
                if (!SetComboBoxItem(c, psz))
                {
                    c.Text = psz;
                }
            }
            else if (control is TextBox)
            {
                TextBox c = control as TextBox;
                c.Text = ReadString(section, setting, _default);
            }
            else if (control is CheckBox)
            {
                CheckBox c = control as CheckBox;
                if (_default == string.Empty) _default = "0";
                c.Checked = ReadBool(section, setting, Convert.ToBoolean(Convert.ToInt32(_default)));
            }
            else if (control is RadioButton)
            {
                RadioButton c = control as RadioButton;
                if (_default == string.Empty) _default = "0";
                c.Checked = ReadBool(section, setting, Convert.ToBoolean(Convert.ToInt32(_default)));
            }
            else if (control is ToolStripMenuItem)
            {
                ToolStripMenuItem c = control as ToolStripMenuItem;
                // The item's current check state is the default, so a missing key leaves it
                // unchanged.
                c.Checked = ReadBool(section, setting, c.Checked);
            }
            else if (control is FontDialog)
            {
                // The font uses two keys: the setting name for the family and setting + ".Size"
                // for the point size. The _default argument is not used here; "Verdana" and 7
                // apply instead. The size is parsed with the invariant culture to match how
                // SaveSetting writes it.
                FontDialog c = control as FontDialog;
                string sz = ReadString(section, setting, "Verdana");
                float size = float.Parse(ReadString(section, setting + ".Size", "7"), CultureInfo.InvariantCulture);
                c.Font = new Font(sz, size);
            }
            else
            {
                Console.WriteLine(string.Format("Object not handled: {0}", control.GetType()));
                return false;
            }
            return true;
        }
        public bool SaveSetting(string setting, object control)
        {
            return SaveSetting(setting, control, "Settings");
        }
        /// <summary>
        /// Mirrors LoadSetting type by type, so a value saved here is read back under the same
        /// keys. The FontDialog branch calls WriteString twice and so saves the file twice.
        /// </summary>
        public bool SaveSetting(string setting, object control, string section)
        {
            if (control is Form)
            {
                Form c = control as Form;
                WriteString(section, setting, c.Text);
            }
            else if (control is ComboBox)
            {
                ComboBox c = control as ComboBox;
                WriteString(section, setting, c.Text);
            }
            else if (control is TextBox)
            {
                TextBox c = control as TextBox;
                WriteString(section, setting, c.Text);
            }
            else if (control is CheckBox)
            {
                CheckBox c = control as CheckBox;
                WriteBool(section, setting, c.Checked);
            }
            else if (control is RadioButton)
            {
                RadioButton c = control as RadioButton;
                WriteBool(section, setting, c.Checked);
            }
            else if (control is ToolStripMenuItem)
            {
                ToolStripMenuItem c = control as ToolStripMenuItem;
                WriteBool(section, setting, c.Checked);
            }
            else if (control is FontDialog)
            {
                FontDialog c = control as FontDialog;
                WriteString(section, setting, c.Font.Name);
                WriteString(section, setting + ".Size", c.Font.Size.ToString(CultureInfo.InvariantCulture));
            }
            else
            {
                Console.WriteLine(string.Format("Object not handled: {0}", control.GetType()));
                return false;
            }
            return true;
        }
        /// <summary>
        /// Each item is cast to string by the foreach, so the combo box's items must be strings.
        /// Matching is case-insensitive, and the first match wins.
        /// </summary>
        private static bool SetComboBoxItem(ComboBox cb, string s)
        {
            foreach (string item in cb.Items)
            {
                if (item.ToUpper() == s.ToUpper())
                {
                    cb.SelectedItem = item;
                    return true;
                }
            }
            return false;
        }
        #endregion
    }
}
