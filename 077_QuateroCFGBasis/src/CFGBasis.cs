namespace Quatero.CFG.Basis
{
    /// <summary>
    /// Functions that the CFG export DLLs call, run in the program that loads them and on its
    /// database connection.
    /// </summary>
    public static partial class CFGBasis
    {
        /// <summary>
        /// The first value of the field in the table (which may be a join) where the condition
        /// holds, as text; null when no row matches.
        /// </summary>
        public static object Dlookup(string feld, string tabelle, string where)
        {
            return Quatero.Basis.Datenbank.SqlConnect.DLookUp(feld, tabelle, where);
        }
    }
}
