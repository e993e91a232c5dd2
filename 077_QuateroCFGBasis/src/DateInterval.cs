/*
 * Supplies one short string code per calendar unit, from second up to year, through static
 * read-only properties, so callers pick an interval by name rather than by literal code.
 */
namespace Quatero.CFG.Basis
{
    public static class DateInterval
        {
		public static string Day { get { return "d"; } }

        public static string DayOfYear { get { return "y"; } }

        public static string Hour { get { return "h"; } }

        /// <summary>
        /// Minute uses "n" because "m" already belongs to Month.
        /// </summary>
        public static string Minute { get { return "n"; } }

        public static string Month { get { return "m"; } }

        public static string Quarter { get { return "q"; } }

        public static string Second { get { return "s"; } }

        public static string Weekday { get { return "w"; } }

        /// <summary>
        /// Codes differ in length, "ww" here and "yyyy" for Year, so callers must not assume one
        /// character.
        /// </summary>
        public static string WeekOfYear { get { return "ww"; } }

        public static string Year { get { return "yyyy"; } }
        }
}
