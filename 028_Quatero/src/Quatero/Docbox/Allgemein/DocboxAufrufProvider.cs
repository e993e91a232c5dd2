/*
 * Opens Docbox screens inside a running Access front end by calling its procedures by name.
 * OpenDocboxMain always goes through the shared App.AccessApplication COM object. ShowSuche uses
 * that object when it is set, and otherwise falls back to an EvrovanWpfAccessAufruf call with the
 * same procedure name and arguments.
 */
using System.Reflection;
using Microsoft.VisualBasic.CompilerServices;

using Quatero.Basis.WPF;

using Quatero.Basis;

namespace Quatero.Docbox.Allgemein
{
    public class DocboxAufrufProvider
    {
        /// <summary>
        /// The member's integer value is what reaches Access: EingangsfachView is 0 and SucheView
        /// is 1. Reordering the members changes which view the procedure receives.
        /// </summary>
        public enum DocboxMainContentView
        {
            EingangsfachView,
            SucheView
        }

        public DocboxAufrufProvider() : base()
        {
        }


        public static void OpenDocboxMain(DocboxAufrufProvider.DocboxMainContentView ContentView)
        {
            // In test mode the call is skipped and the method does nothing.
            if (!App.CheckIsTest())
            {
                App.AccessApplication.Run("DocboxProgrammStarten", ((int)ContentView), Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value);
            }

        }

        public static void ShowSuche(int Art, int DokumentTyp, string DokumentTypNummer, string ProjektNr, string VorgangsNr, string BelegNr, int AdrNummer, int PersonalNummer = 0)
        {
            // The path depends only on whether the COM object exists, not on test mode as in
            // OpenDocboxMain.
            if (App.AccessApplication != null)
            {
                // The eight values are boxed into object locals in the order the procedure
                // receives them: Art first through PersonalNummer eighth. PersonalNummer is 0 when
                // the caller omits it.
                object arg1 = Art;
                object arg2 = DokumentTyp;
                object arg3 = DokumentTypNummer;
                object arg4 = ProjektNr;
                object arg5 = VorgangsNr;
                object arg6 = BelegNr;
                object arg7 = AdrNummer;
                object arg8 = PersonalNummer;
                App.AccessApplication.Run("DocboxShowSuche", arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value);
                // The arguments go by value (Run takes them as a ParamArray); what follows only
                // writes locals and parameters, which never reach the caller.
                PersonalNummer = Conversions.ToInteger(arg8);
                AdrNummer = Conversions.ToInteger(arg7);
                BelegNr = Conversions.ToString(arg6);
                VorgangsNr = Conversions.ToString(arg5);
                ProjektNr = Conversions.ToString(arg4);
                DokumentTypNummer = Conversions.ToString(arg3);
                DokumentTyp = Conversions.ToInteger(arg2);
                Art = Conversions.ToInteger(arg1);
            }
            else
            {
                EvrovanWpfAccessAufruf EvrovanWpfAccessAufruf = new EvrovanWpfAccessAufruf();

                // This path pads the unused slots up to thirty with the same one-character string
                // instead of Missing.Value.
                EvrovanWpfAccessAufruf.RunFunctionWithArgs("DocboxShowSuche", Art, DokumentTyp, DokumentTypNummer, ProjektNr, VorgangsNr, BelegNr, AdrNummer, PersonalNummer, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚");
            }
        }


    }
}
