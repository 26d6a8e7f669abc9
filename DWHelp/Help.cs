/*
 * Opens the help form for a language, application and colon-separated page path. Every overload
 * except the last shows it modally and disposes it on close; the overload with a bool shows it
 * modelessly and returns it, and the caller then owns it.
 */
using RaldeFen;
using System;
using System.Windows.Forms;

namespace DWHelp {
    public static class Help {
        public static void Test(){
            MessageBox.Show("Ok!!");
        }

        public static void ShowHelp() {
            using (frmHelp h = new frmHelp("", "", "", false))
                h.ShowDialog();
        }

        public static void ShowHelp(string sLanguage, string sApplication, string SelectedFunction) {
            using (frmHelp h = new frmHelp(sApplication, sLanguage, SelectedFunction, false))
                h.ShowDialog();
        }

        public static void ShowHelpRaw(string sRaw) {
            // Input is "language:application:rest". Segments from index 2 onward are rejoined with
            // colons, so "en:App:a:b" gives "en", "App" and "a:b". Input without a colon makes
            // s[1] throw IndexOutOfRangeException.
            string[] s = sRaw.Split(':');
            string selected = "";
            if(s.Length>2){
                for(int i=2;i<s.Length;i++){
                    if (selected != ""){
                        selected+=":";
                    }
                    selected += s[i];
                }
            }
            using (frmHelp h = new frmHelp(s[1], s[0], selected,false))
                h.ShowDialog();
        }

        public static void ShowHelp(string sLanguage, string sApplication, string SelectedFunction, string SelectedFunction2, string SelectedFunction3) {
            // Null or empty extra parts are skipped, so no stray colons appear.
            string s = SelectedFunction;
            if (!string.IsNullOrEmpty(SelectedFunction2)) {
                s += ":" + SelectedFunction2;
            }
            if (!string.IsNullOrEmpty(SelectedFunction3)) {
                s += ":" + SelectedFunction3;
            }
            using (frmHelp h = new frmHelp(sApplication, sLanguage, s, false))
                h.ShowDialog();
        }

        public static frmHelp ShowHelp(string sLanguage, string sApplication, string SelectedFunction, bool com) {
            frmHelp h = new frmHelp(sApplication, sLanguage, SelectedFunction, com);
            h.Show();
            return h;
        }
    }
}
