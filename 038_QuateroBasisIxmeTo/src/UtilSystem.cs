/*
 * Small system helpers: the computer name from kernel32 with a framework fallback, a mapping of
 * the reported Windows version onto a fixed enum, file checks and reads that turn any failure into
 * false or an empty string, and conversion between centimetres and twips at 567 twips per
 * centimetre.
 */
using System;
using System.Windows.Forms;
using System.Security.Principal;
using System.Runtime.InteropServices;
using System.IO;
using Microsoft.VisualBasic;

namespace Quatero.Basis.IxmeTo {
    public class UtilSystem {

        [DllImport("kernel32", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
        private static extern System.Int32 GetComputerNameA([MarshalAs(UnmanagedType.VBByRefStr)] ref string lpbuffer, ref System.Int64 nSize);

        public static string GetComputerName() {
            // nSize goes in as the 16-character buffer size and, after a successful call, holds
            // the length of the name written.
            System.Int64 lngX = 16L;
            string lpbuffer = Strings.Space((int)lngX);
            try {
                int status = GetComputerNameA(ref lpbuffer, ref lngX);
            } catch (System.Exception e) when (e is DllNotFoundException || e is EntryPointNotFoundException) {
                // Where kernel32 can't be had, the framework names the computer, cut to the buffer's 15 characters.
                return Strings.Left(Environment.MachineName, (int)lngX - 1);
            }
            // Cuts the space-padded buffer to the reported length, e.g. a name PC01 sets lngX to 4
            // and returns PC01.
            return Strings.Left(lpbuffer, (int)lngX);
        }

        /// <summary>
        /// Members reach only up to Windows 7 / Server 2008 R2; later systems map to Unbekannt.
        /// </summary>
        public enum BetriebsSystem
        {
            Unbekannt = 0,
            Windows98 = 1,
            WindowsMe = 2,
            WindowsNT4 = 3,
            Windows2000 = 4,
            WindowsXP = 5,
            WindowsXP64_Server2003 = 6,
            WindowsVista_Server2008 = 7,
            Windows7_Server2008R2 = 8
        }


        public static BetriebsSystem GetBetriebsSystem()
        {
            System.OperatingSystem OSInfo = System.Environment.OSVersion;
            {
                switch (OSInfo.Platform)
                {

                    case PlatformID.Win32Windows:
                        // On the 9x line only minor versions 10 and 90 are named; any other, such
                        // as 0, leaves through break to Unbekannt.
                        switch (OSInfo.Version.Minor)
                        {
                            case 10: return BetriebsSystem.Windows98;
                            case 90: return BetriebsSystem.WindowsMe;
                        }
                        break;

                    case PlatformID.Win32NT:
                        // Versions not listed, such as 6.2 or 10.0, break out of the switches and
                        // end at the final Unbekannt.
                        switch (OSInfo.Version.Major)
                        {
                            case 4: return BetriebsSystem.WindowsNT4;
                            case 5:
                                switch (OSInfo.Version.Minor)
                                {
                                    case 0: return BetriebsSystem.Windows2000;
                                    case 1: return BetriebsSystem.WindowsXP;
                                    case 2: return BetriebsSystem.WindowsXP64_Server2003;
                                }
                                break;
                            case 6:
                                switch (OSInfo.Version.Minor)
                                {
                                    case 0: return BetriebsSystem.WindowsVista_Server2008;
                                    case 1: return BetriebsSystem.Windows7_Server2008R2;
                                }
                                break;
                        }
                        break;

                    default:
                        return BetriebsSystem.Unbekannt;
                }
            }


            return BetriebsSystem.Unbekannt;


        }
        public static bool FileExist(string FileName)
        {
            bool FileExist;
            try {
                // File.Exists already gives false for bad paths; the catch turns any other
                // exception into false as well.
                FileExist = File.Exists(FileName);
            }
            catch (Exception ex) {
                FileExist = false;
            }
            return FileExist;
        }
         

        /// <summary>
        /// Returns the whole text of the file, read as UTF-8 unless a byte-order mark names another
        /// encoding; any failure, such as a missing file, gives "".
        /// </summary>
        public static string FileToString(string FileName) {
            try {
                // The using block disposes the reader even when returning from inside it.
                using (StreamReader sr = new StreamReader(FileName)) {
                    return sr.ReadToEnd();
                }
            }
            catch (Exception) {
                return "";
            }
        }

        public static long cm_to_twips(double cm_Maß) {
            // 567 twips per centimetre is 1440 per inch divided by 2.54, rounded; Math.Round
            // rounds halves to even, so 2.5 cm = 1417.5 gives 1418.
            return System.Convert.ToInt64(Math.Round(cm_Maß * 567));
        }

        public static double twips_to_cm(double twips_Maß) {
            // Inverse without rounding, e.g. 1134 twips gives 2.0 cm.
            return twips_Maß / 567;
        }
    }
}
