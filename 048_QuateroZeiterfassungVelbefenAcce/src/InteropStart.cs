/*
 * Exposes two public entry points for an external caller: opening the VelbefenMain form under one
 * shared static FormManager, and importing cloud data over a connection string looked up in a
 * customer table. The manager property's setter moves the MessageLoopExit handler from the old
 * manager to the new one. When a loop exits, the handler nulls the static field, so the next open
 * builds a fresh manager. The import first resolves VelbefenConString through
 * GetVelbefenConString, which can show dialogs, open the settings and call itself again before
 * answering.
 */
using Quatero.Basis.Forms;
using System;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace Quatero.Zeiterfassung.Velbefen.Access
{
    /// <summary>
    /// Access-Schnittstelle für Aufruf des Zeiterfassung-Velbefen-Starts.
    /// </summary>
    public class InteropStart : Component
    {
        /// <summary>
        /// Created in InitializeComponent and disposed in Dispose when disposing is true.
        /// </summary>
        private IContainer components;

        [DebuggerNonUserCode]
        public InteropStart(IContainer container) : this()
        {
            // A null container is accepted; the component is then simply not registered anywhere.
            if (container != null)
            {
                container.Add(this);
            }
        }

        [DebuggerNonUserCode]
        public InteropStart()
        {
            InitializeComponent();
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            components = new Container();
        }

        #region FormManager

        /// <summary>
        /// Static, so every InteropStart instance shares the same manager.
        /// </summary>
        private static FormManager _frmManagerZeitErfVelbefen;
        private static FormManager frmManagerZeitErfVelbefen
        {
            get
            {
                return _frmManagerZeitErfVelbefen;
            }
            // synchronisiert um multi-thread Zugriffe zu vermeiden
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each set, but removal still matches because delegates
                // to the same static method compare equal.
                var exitHandler = new FormManager.MessageLoopExitEventHandler(frmManagerZeitErfVelbefen_MessageLoopExit);
                FormManager oldManager = _frmManagerZeitErfVelbefen;
                if ((oldManager != null))
                {
                    oldManager.MessageLoopExit -= exitHandler;
                }
                // Assigning null detaches the old manager and leaves none, which is how a finished
                // loop is forgotten.
                _frmManagerZeitErfVelbefen = value;
                FormManager newManager = _frmManagerZeitErfVelbefen;
                if ((newManager != null))
                {
                    newManager.MessageLoopExit += exitHandler;
                }
            }
        }

        /// <summary>
        /// Bringt das Formular in den FormManager zum "Laufen!
        /// </summary>
        private void OpenZeiterfassungVelbefen(System.Windows.Forms.Form frm)
        {
            // The first call creates the manager around the form; later calls, while a manager is
            // still held, only show the form in the existing one.
            if (frmManagerZeitErfVelbefen == null)
            {
                frmManagerZeitErfVelbefen = new FormManager(frm);
            }
            else 
            {
                frmManagerZeitErfVelbefen.ShowForm(frm);
            }

        }

        private static void frmManagerZeitErfVelbefen_MessageLoopExit() 
        {
            // Goes through the property setter so the handler is also unsubscribed from the ending
            // manager.
            frmManagerZeitErfVelbefen = null;
        }

        #endregion

        #region "Öffentliche Aufrufe"

        /// <summary>
        /// Toplevel-Zeiterfassung-Velbefen mit FormManager.
        /// </summary>
        public void OpenFormZeiterfassungVelbefen() 
        {
            // Each call creates a fresh form instance.
            VelbefenMain frmZeitErfVelbefen = new VelbefenMain();

            OpenZeiterfassungVelbefen(frmZeitErfVelbefen);

            // Zeiterfassung-Velbefen in einem eigenen Thread öffnen
            // und auch in diesem schliessen
            var formInvoke = new FormManagerInvoke(frmZeitErfVelbefen);

            // The delegate ignores its form argument; whenever it is invoked it only clears the
            // shared manager, exactly like a message-loop exit.
            formInvoke.RunInFormThread(new ShowZeiterfassungVelbefenDelegate((form) => { frmManagerZeitErfVelbefen_MessageLoopExit(); }), new object[] { frmZeitErfVelbefen });
        }

        private delegate void ShowZeiterfassungVelbefenDelegate(VelbefenMain frmZeitErfVelbefen);

        // Importiert die Velbefen Seite in die Lokale DB
        public Object ImportCloudData() 
        {
            ZeitErfVelbefenImport zeitErfVelbefenImport = new ZeitErfVelbefenImport();
            if (GetVelbefenConString() == true)
            {
                // The import only runs when the connection string was resolved; otherwise it is
                // skipped silently.
                zeitErfVelbefenImport.Import(false, new SqlConnection(VelbefenConString));
            }
            // Returns true whether or not the import ran.
            return true;
        }

        #endregion

        // ReSharper disable once InconsistentNaming
        private string VelbefenConString;
        private readonly ServiceProvider objVelbefenServiceProvider = new ServiceProvider();

        /// <summary>
        /// oeffneVorgaben decides whether missing credentials may open the settings; the retry
        /// passes false, so that branch opens the settings at most once.
        /// </summary>
        private bool GetVelbefenConString(bool oeffneVorgaben = true)
        {
            // When VelbefenWebservice is "1" (also the default), no lookup is made and true is
            // returned, leaving VelbefenConString unchanged.
            if (Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("VelbefenWebservice", "1") != "1")
            {
                try
                {
                    // Datenquelle auslesen 
                    ZeitErfVelbefenConnect fillDataVelbefen = new ZeitErfVelbefenConnect();
                    SqlConnection startConnection = fillDataVelbefen.GetStartConnection();
                    Int32 kdN = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("VelbefenKdN", 0);
                    String regKey = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("VelbefenRegSchluessel", "");

                    // sind Kundennummer und RegKey leer?
                    if (regKey == "0" && kdN == 0)
                    {
                        if (oeffneVorgaben == true)
                        {

                            EvrovanMsgBox.Show("Bitte Wolkenbau Cloud Zugangsdaten eintragen!");
                            Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Zeiterfassung, "Velbefen", true);
                            // GetVelbefenConString muss dann startConnection nochmal öffnen und schliessen 
                            return GetVelbefenConString(false);
                        }


                        return false;
                    }


                    // Opened only after the credential check, so the early returns above never
                    // touch the connection.
                    startConnection.Open();

                    SqlCommand startCommand = new SqlCommand();

                    startCommand.Connection = startConnection;

                    // Customer number and key are bound as parameters rather than concatenated
                    // into the SQL text.
                    startCommand.CommandText = "SELECT Connection FROM Kundendaten WHERE KNr = @KDNR AND Schluessel = @Schluessel";
                    // Kundennummer aus Quatero Vorgabe schreiben
                    startCommand.Parameters.AddWithValue("@KDNR", kdN);
                    // RegSchluessel aus Quatero Vorgabe schreiben
                    startCommand.Parameters.AddWithValue("@Schluessel", regKey);

                    // ExecuteScalar yields null when no row matches; a row whose Connection is
                    // NULL makes the cast throw, which the catch below handles.
                    VelbefenConString = (string)startCommand.ExecuteScalar();
                    if (VelbefenConString == null)
                    {
                        // This branch does not check oeffneVorgaben, so each retry with still
                        // wrong data asks again, and every Yes opens the settings and recurses
                        // once more.
                        if (EvrovanMsgBox.Show("Ihre Kundendaten stimmen nicht, bitte überprüfen Sie die Einstellungen", EvrovanMsgBoxStyle.ButtonYesNo, "Einstellungen", "OK", "Falsche Kundendaten!") == EvrovanMsgBoxResult.EvrovanYes)
                        {
                            Quatero.Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Zeiterfassung, "Velbefen", true);
                            return GetVelbefenConString(false);
                        }


                        return false;
                    }


                    startConnection.Close();

                }
                catch (Exception ex)
                {
                    // Any exception from reading settings, opening, querying or casting ends here
                    // with the error text and a false result.
                    MessageBox.Show(("Keine Verbindung zum Server!" + ("\r\n" + ex.Message)), "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error);
                    return false;
                }
            }

            // Reached either when no lookup is needed or after a successful lookup.
            return true;
        }
    }
}
