/*
 * Static entry points for the customer info system. Two methods build objects from a type name
 * through ClassLoader at run time and return them as the shared interfaces. One method reads a
 * single value from a stored procedure for an address. One property compares a stored default with
 * a fixed number. All database access uses the one static SqlConnector, which the static
 * constructor creates and any caller can replace through the setter.
 */
namespace Quatero.KundenInfoSystem.Allgemein
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using Quatero.Adressen.Allgemein;
    using Quatero.Basis.Datenbank;
    using Quatero.Basis.Datentypen;
    using Quatero.Basis.Vorgaben;
    using System;
    using System.Data;
    using System.Data.SqlClient;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public class KISConnect
    {
        /// <summary>
        /// Backing field, hidden from the debugger; it is shared by every caller in the process.
        /// </summary>
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        private static SqlConnector _SqlConnector;

        static KISConnect()
        {
            SqlConnector = new SqlConnector();
        }

        public static IKISBaumProvider CreateKISBaumProvider(TreeView Baum, TreeNode MainNode, IBaumKISMainForm MainForm)
        {
            // The cast throws InvalidCastException if the created object does not implement
            // IKISBaumProvider.
            IKISBaumProvider provider = (IKISBaumProvider) RuntimeHelpers.GetObjectValue(new ClassLoader("Quatero.KundenInfoSystem, Version=1.0.0.0, Culture=neutral, PublicKeyToken=3a37f1d634f2d118", @"C:\quatero.net\DLLs\Quatero.KundenInfoSystem.dll", "Quatero.KundenInfoSystem.KISBaumProvider").GetInctance());
            // Parameters are set before Init, so Init can already use the tree, the root node and
            // the form.
            provider.SetProviderParameters(Baum, MainNode, MainForm);
            provider.Init();
            return provider;
        }

        public static IKISMainFormBase KISAnzeigenNeuÖffnen(int AdrNummer)
        {
            object[] arguments = new object[] { AdrNummer };
            object[] objArray2 = arguments;
            // With one copy-back flag set to true, the late-bound call can pass AdrNummer by
            // reference, and the new value is then read from the argument array.
            bool[] copyBack = new bool[] { true };
            bool[] flagArray2 = copyBack;
            object instance = RuntimeHelpers.GetObjectValue(new ClassLoader("Quatero.KundenInfoSystem, Version=1.0.0.0, Culture=neutral, PublicKeyToken=3a37f1d634f2d118", @"C:\quatero.net\DLLs\Quatero.KundenInfoSystem.dll", "Quatero.KundenInfoSystem.KISConnect").GetInctance());
            // When the loader returns no instance, no call is made and the method returns null.
            if (instance != null)
            {
                object obj3 = NewLateBinding.LateGet(instance, null, "KISNeuÖffnen", arguments, null, null, copyBack);
                if (flagArray2[0])
                {
                    AdrNummer = (int) Conversions.ChangeType(RuntimeHelpers.GetObjectValue(objArray2[0]), typeof(int));
                }
                // The cast throws InvalidCastException unless KISNeuÖffnen returns an
                // IKISMainFormBase or null.
                return (IKISMainFormBase) RuntimeHelpers.GetObjectValue(obj3);
            }
            return null;
        }

        /// <summary>
        /// Throws NullReferenceException when Adr is null. If DatumEingrenzung is null, the date
        /// parameters are not sent at all.
        /// </summary>
        public static double GetKasseJahresUmsatz(Adresse Adr, DateRange DatumEingrenzung = null)
        {
            SqlCommand command = SqlConnector.CreateSqlCommand();
            command.CommandType = CommandType.StoredProcedure;
            command.CommandText = "IS_GetKasseJahresUmsatz";
            command.Parameters.AddWithValue("@IN_Gruppe", Adr.Gruppe);
            command.Parameters.AddWithValue("@IN_KundenNummer", Adr.Nummer);
            // This flag is always sent as false.
            command.Parameters.AddWithValue("@IN_NurAktuellesJahr", false);
            if (DatumEingrenzung != null)
            {
                command.Parameters.AddWithValue("@IN_DatumVonBisEingrenzen", true);
                command.Parameters.AddWithValue("@IN_DatumVon", DatumEingrenzung.Von);
                command.Parameters.AddWithValue("@IN_DatumBis", DatumEingrenzung.Bis);
            }
            // GetOneValue fetches the single scalar result, and UtilDouble.NZ is called on it with
            // 0 as its second argument.
            return UtilDouble.NZ(RuntimeHelpers.GetObjectValue(SqlConnector.GetOneValue(command)), 0);
        }

        public static SqlConnector SqlConnector
        {
            get
            {
                return _SqlConnector;
            }
            // Replacing the connector changes it for all later calls, including
            // GetKasseJahresUmsatz.
            set
            {
                _SqlConnector = value;
            }
        }

        public static bool IsKISNeuAktiv
        {
            get
            {
                // True only when the default "EvrovanModul_KIS", read with 10 as its second
                // argument, equals 12.
                if (VorgabeDouble.GetVorgabewert("EvrovanModul_KIS", 10) == Conversions.ToDouble("12"))
                {
                    return true;
                }
                return false;
            }
        }
    }
}
