/*
 * A WinForms help viewer with a contents tree beside an embedded browser. The constructor stores
 * the language, application and page, and sizes the form. On Load, the online branch downloads the
 * application's wiki page, and LoadTOC scrapes its list items into nested nodes through
 * AddOnlineDir. The browser then opens the preselected page or the application's start page.
 * Clicking a node prefixes its stored link with the base address. A registered WM_SHOWME message
 * makes an open form re-read a temp file and jump to the page named there.
 */
using System;
using System.Drawing;
using System.IO;
using System.Net;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;

namespace RaldeFen {
    public partial class frmHelp : Form {
        /// <summary>
        /// When true, wiki ids and the local folder leave out the language part; the constructor
        /// sets it false.
        /// </summary>
        private bool bNoLang;

        public frmHelp(string Application, string Language, string SelectedFunction, bool com = false ) {
            InitializeComponent();
            bNoLang = false;
            sLeader = "wiki:";
            sDocPath = sDocComPath;
            // The form starts 20% in from the left and top of the cursor's screen and is 80% wide
            // and tall, so it reaches the right and bottom edges. On a 1920x1080 screen at the
            // origin it is placed at (384,216) with size (1536,864).
            Rectangle r = Screen.FromPoint(Cursor.Position).Bounds;
            int iWWidth = r.Width;
            int iWHeight = r.Height;
            Location = new Point(r.X + iWWidth * 20 / 100, r.Y + iWHeight * 20 / 100);
            Size = new Size(iWWidth * 80 / 100, iWHeight * 80 / 100);
            sApp = Application;
            sLang = Language;
            sShortLang = Language;
            Preselected = SelectedFunction;
            // The caption and root node text depend on the language. lblTitle is Swedish only for
            // "sv", and unknown codes fall back to English.
            switch (sLang){
                case "de":
                    lblTitle.Text = "Help topics";
                    Text = "Hilfe";
                    sRootHelp = "Hilfe";
                    break;
                case "jp":
                    lblTitle.Text = "Help topics";
                    Text = "ヘルプ";
                    sRootHelp = "ヘルプ";
                    break;
                case "en":
                    lblTitle.Text = "Help topics";
                    Text = "Help";
                    sRootHelp = "Help";
                    break;
                case "sv":
                    lblTitle.Text = "Hjälpavsnitt";
                    Text = "Hjälp";
                    sRootHelp = "Hjälp";
                    break;
                default:
                    lblTitle.Text = "Help topics";
                    Text = "Help";
                    sRootHelp = "Help";
                    break;
            }
            helptype = HelpTypes.Online;
        }

        protected override void WndProc(ref Message m) {
            // The id comes from RegisterWindowMessage, so a process registering the same string
            // gets the same number. base.WndProc still runs for this message.
            if (m.Msg == NativeMethods.WM_SHOWME) {
                ShowMe();
            }
            base.WndProc(ref m);
        }
        private void ShowMe() {
            // The file may hold up to five lines: language, application, then up to three page
            // parts joined with colons. Missing lines keep the current values. With fewer than
            // three lines Preselected keeps its old value, and Goto still runs.
            if (File.Exists(Path.GetTempPath() + "\\wikihelp.tmp")) {
                string[] sRow = File.ReadAllLines(Path.GetTempPath() + "\\wikihelp.tmp");
                if (sRow.Length >= 1) {
                    sLang = sRow[0];
                    sShortLang = sRow[0];
                }
                if (sRow.Length >= 2) {
                    sApp = sRow[1];
                }
                if (sRow.Length >= 3) {
                    Preselected = sRow[2];
                }
                if (sRow.Length >= 4) {
                    Preselected += ":" + sRow[3];
                }
                if (sRow.Length >= 5) {
                    Preselected += ":" + sRow[4];
                }

                Goto(Preselected);
            }
            // Restore the form and put it on top along with the other instance        
            if (WindowState == FormWindowState.Minimized) WindowState = FormWindowState.Normal;
            // Setting TopMost to true and then back brings the window forward without leaving it
            // pinned above other windows.
            bool top = TopMost;
            TopMost = true;
            TopMost = top;
        }

        /// <summary>
        /// Win32 imports for posting the registered WM_SHOWME message and for getting its id.
        /// </summary>
        internal class NativeMethods {
            public const int HWND_BROADCAST = 0xffff;
            public static readonly int WM_SHOWME =
                                          RegisterWindowMessage("WM_SHOWME");

            [DllImport("user32")]
            public static extern bool PostMessage(IntPtr hwnd, int msg,
                                                  IntPtr wparam, IntPtr lparam);

            [DllImport("user32")]
            public static extern int RegisterWindowMessage(string message);
        }

        private void lvHelpItems_SelectedIndexChanged(object sender, EventArgs e) {
            try {
                string path = Path.GetDirectoryName(Application.ExecutablePath) + "\\help\\";
            } catch (Exception ex) { }
        }

        private void OpenFile(string filename) {
        }

        /// <summary>
        /// Stored in each TreeNode.Tag. RealName is a file path for local nodes or a link relative
        /// to sDocPath for online nodes. Tag is the file-name part before '#' that FindSection
        /// matches. level is the depth, 0 for the root.
        /// </summary>
        private struct HelpInfo {
            public string RealName;
            public string Tag;
            public int level;
        }

        enum HelpTypes {
            Local = 0,
            Online = 1
        }

        private void AddFiles(string path, TreeNode node) {
            TreeNode n;
            HelpInfo tag;
            try {
                // Errors such as a missing folder are swallowed, and the node keeps whatever was
                // added so far.
                foreach (string f in Directory.GetFiles(path, "*.htm")) {
                    string name = Path.GetFileName(f);
                    // "intro#Setup.htm" gives tag "intro" and label "Setup.htm". A name without
                    // '#' becomes the whole label, with an empty tag.
                    string[] s = name.Split('#');
                    if (s.Length > 1) {
                        n = node.Nodes.Add(s[1]);
                        tag.Tag = s[0];
                    } else {
                        n = node.Nodes.Add(name);
                        tag.Tag = "";
                    }
                    tag.RealName = f;
                    tag.level = 1;
                    n.Tag = tag;
                    n.ImageIndex = 0;
                }
            } catch (Exception ex) { }
        }

        private void AddDir(string path, TreeNode node) {
            try {
                // Depth-first: each subfolder becomes a book node filled with its own subfolders
                // and then its files before the next sibling.
                foreach (string d in Directory.GetDirectories(path)) {
                    string name = Path.GetFileName(d);
                    TreeNode n = node.Nodes.Add(name);
                    n.ImageIndex = 1;
                    n.SelectedImageIndex = 2;
                    AddDir(d, n);
                    AddFiles(d, n);
                }
            } catch (Exception ex) { }
        }

        private TreeNode AddOnlineDir(int level, string title, string path, TreeNode lastnode) {
            TreeNode n3 = lastnode;
            TreeNode n;
            HelpInfo tag;
            try {
                // Climbs from the last added node to the nearest one shallower than the new level,
                // and the new node becomes its child. After a level-3 node, a level-2 item climbs
                // to the level-1 ancestor, while a level-4 item goes under the level-3 node. A
                // level of 0 or less climbs past the root to a null Parent, and the catch returns
                // null.
                while (((HelpInfo)n3.Tag).level >= level) {
                    n3 = n3.Parent;
                }
                n = n3.Nodes.Add(title);
                n.ImageIndex = 1;
                n.SelectedImageIndex = 2;
                tag.RealName = path;
                tag.level = level;
                tag.Tag = "";
                n.Tag = tag;
                return n;

            } catch (Exception ex) {
                return null;
            }
        }

        /// <summary>
        /// Colon-separated page path under the application's namespace; empty means the
        /// application's start page.
        /// </summary>
        private string Preselected = "";
        private string sLang = "";
        private string sApp = "";
        private string sShortLang = "";
        private HelpTypes helptype = HelpTypes.Online;
        private string sLeader = "";
        /// <summary>
        /// Base address put in front of every relative link; the constructor copies it from
        /// sDocComPath.
        /// </summary>
        private string sDocPath = "";
        // The help wiki's address; the setting DWHELP_URL (an environment variable) points it elsewhere.
        private string sDocComPath = Environment.GetEnvironmentVariable("DWHELP_URL") ?? "http://support.raldefen.example/";
        private string sRootHelp = "Hjälp";

        private void frmHelp_Load(object sender, EventArgs e) {
            string path = Path.GetDirectoryName(Application.ExecutablePath);
            // An empty language or "svenska" in any case maps to folder "Svenska" and wiki code
            // "sv". Other values are used as given for both.
            if (String.IsNullOrEmpty(sLang) || sLang.ToLower() == "svenska") {
                sLang = "Svenska";
                sShortLang = "sv";
            }

            tvHelpItems.PathSeparator = "\\";
            TreeNode n0 = tvHelpItems.Nodes.Add(sRootHelp);
            n0.ImageIndex = 1;
            n0.SelectedImageIndex = 2;
            HelpInfo tag0;
            tag0.level = 0;
            // Relative link that the click handler prefixes with sDocPath. Language "en", leader
            // "wiki:" and application "X" give "/doku.php?id=wiki:en:X".
            tag0.RealName = "/doku.php?id=" + sLeader + sShortLang + ":" + sApp;
            tag0.Tag = "";
            n0.Tag = tag0;

            if (helptype == HelpTypes.Local) {
                if (bNoLang) {
                    AddDir(path + "\\Help\\", n0);
                    AddFiles(path + "\\Help\\", n0);
                } else {
                    AddDir(path + "\\Help\\" + sLang + "\\", n0);
                    AddFiles(path + "\\Help\\" + sLang + "\\", n0);
                }
                n0.Expand();
                if (!String.IsNullOrEmpty(Preselected)) {
                    FindSection(Preselected, tvHelpItems.Nodes);
                }
            } else {
                // ExpandAll shows the whole scraped outline at once.
                LoadTOC(n0);
                n0.ExpandAll();
                if (!String.IsNullOrEmpty(Preselected)) {
                    if (bNoLang) {
                        path = sDocPath + "/doku.php?id=" + sLeader + sApp + ":" + Preselected;
                    } else {
                        // Preselected may contain colons, which give nested namespaces, e.g.
                        // "wiki:en:X:a:b".
                        path = sDocPath + "/doku.php?id=" + sLeader + sShortLang + ":" + sApp + ":" + Preselected;
                    }
                    webBrowser1.Navigate(new Uri(path));
                } else {
                    if (bNoLang) {
                        path = sDocPath + "/doku.php?id=" + sLeader + sApp ?? "";
                    } else {
                        path = sDocPath + "/doku.php?id=" + sLeader + sShortLang + ":" + sApp ?? "";
                    }
                    webBrowser1.Navigate(new Uri(path));
                }
            }
        }
        /// <summary>
        /// Any failure yields an empty string, which LoadTOC reports as a connection error. UTF-8
        /// decoding keeps non-ASCII titles intact.
        /// </summary>
        public static string DownloadString(string address) {
            string page = "";

            try {
                var o = new WebClient { Encoding = Encoding.UTF8 };
                page = o.DownloadString(address);
            } catch (Exception) {
            }
            return page;
        }

        /// <summary>
        /// Widens the tree to the right edge of the widest child of the expanded node. Math.Max
        /// means it never shrinks.
        /// </summary>
        private void treeViewAfterExpand(object sender, TreeViewEventArgs e) {
            int width = tvHelpItems.ClientSize.Width;
            if (e.Node.Nodes != null)
                foreach (TreeNode subNode in e.Node.Nodes)
                    width = Math.Max(width, subNode.Bounds.Right);

            tvHelpItems.ClientSize = new Size(width, tvHelpItems.ClientSize.Height);
        }


        private void LoadTOC(TreeNode node) {
            string src;
            if (bNoLang) {
                src = DownloadString(sDocPath + "/doku.php?id=" + sLeader + sApp ?? "");
            } else {
                src = DownloadString(sDocPath + "/doku.php?id=" + sLeader + sShortLang + ":" + sApp ?? "");

                // An empty page shows a Swedish message only for "sv" and an English one
                // otherwise. The method then returns without adding nodes.
                if (src == "") {
                    if (sShortLang != "sv") {
                        MessageBox.Show("Error accessing online help content. Please verify that you are connected to the internet and try again.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                        return;
                    }
                    MessageBox.Show("Fel vid läsning av onlinehjälpen. Kontrollera din internetanslutning och försök igen.", "Fel", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return;
                }
            }
            // Each pass removes one list item from the front of src and adds a node, and the loop
            // stops at the first missing marker. '<li class="level2 node"><div><a
            // href="/doku.php?id=x" title="x">Setup</a>' gives level 2, URL "/doku.php?id=x" and
            // title "Setup". The title is the text between the first '>' after the href and the
            // next '<'.
            bool loop = true;
            while (loop) {
                loop = false;
                int iStart, iEnd, iIndent;
                string sFind = "<li class=\"level", sFind2 = "\"", sLink = "<a href=\"", sLink2 = "\"", sFind6 = ">";
                string sTitle, sNext, sURL;
                iIndent = -1;
                sTitle = "";
                sURL = "";
                iStart = src.IndexOf(sFind);
                if (iStart >= 0) {
                    src = src.Substring(iStart + sFind.Length);
                    iEnd = src.IndexOf(sFind2);
                    if (iEnd >= 0) {
                        // The class is "levelN", maybe followed by other words such as "node"; N is
                        // the word's digits.
                        iIndent = Convert.ToInt32(src.Substring(0, iEnd).Split(' ')[0]);
                        sNext = src.Substring(iEnd + sFind2.Length);
                        iStart = sNext.IndexOf(sLink);
                        if (iStart >= 0) {
                            sNext = sNext.Substring(iStart + sLink.Length);
                            iEnd = sNext.IndexOf(sLink2);
                            if (iEnd >= 0) {
                                sURL = sNext.Substring(0, iEnd);
                                sNext = sNext.Substring(iEnd + sLink2.Length);
                                iStart = sNext.IndexOf(sFind6);
                                if (iStart >= 0) {
                                    sNext = sNext.Substring(iStart + sFind6.Length);
                                    string sFind7 = "<";
                                    iStart = sNext.IndexOf(sFind7);
                                    if (iStart >= 0) {
                                        sTitle = sNext.Substring(0, iStart);
                                        src = sNext.Substring(iStart + sFind7.Length);
                                        loop = true;
                                        // node holds the last added node, so the next item's level
                                        // can find its parent from it.
                                        node = AddOnlineDir(iIndent, sTitle, sURL, node);
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Depth-first search that compares each node's file-name tag with Find, ignoring case. A
        /// match opens its page and becomes selected. return only leaves the current level, so
        /// callers further up keep scanning, and a later match in another branch navigates again.
        /// </summary>
        private void FindSection(string Find, TreeNodeCollection nodes) {
            foreach (TreeNode n in nodes) {
                if (n.Tag != null) {
                    HelpInfo hi = (HelpInfo)n.Tag;
                    string tag = hi.Tag;
                    if (tag.ToLower() == Find.ToLower()) {
                        string path = hi.RealName;
                        webBrowser1.Navigate(new Uri(path));
                        tvHelpItems.SelectedNode = n;
                        return;
                    }
                } if (n.Nodes != null) {
                    FindSection(Find, n.Nodes);
                }
            }
        }

        public void Goto(string page) {
            // Unlike Load, this always includes the language code. The page is appended as the
            // last namespace part.
            string path = sDocPath + "/doku.php?id=" + sLeader + sShortLang + ":" + sApp + ":" + page;
            webBrowser1.Navigate(new Uri(path));
        }

        private void tvHelpItems_NodeMouseClick(object sender, TreeNodeMouseClickEventArgs e) {
            if (e.Node!=null && e.Node.Tag != null) {
                // Local nodes hold a full file path, and online nodes hold a link relative to
                // sDocPath. Folder nodes from AddDir have no Tag and are ignored.
                if (helptype == HelpTypes.Local) {
                    string path = ((HelpInfo)e.Node.Tag).RealName;
                    webBrowser1.Navigate(new Uri(path));
                } else {
                    HelpInfo hi = (HelpInfo)e.Node.Tag;
                    string path = sDocPath + hi.RealName;
                    webBrowser1.Navigate(new Uri(path));
                }
            }
        }
    }
}
