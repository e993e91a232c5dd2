/*
 * Exposes six window display modes as fixed integer codes, 0 through 5, through static read-only
 * properties, so callers name a mode instead of passing bare numbers.
 */
namespace Quatero.CFG.Basis
{
    public static class AppWinStyle
    {
        public static int Hide { get { return 0; } }

        public static int NormalFocus { get { return 1; } }

        public static int MinimizedFocus { get { return 2; } }

        public static  int MaximizedFocus { get { return 3; } }

        public static int NormalNoFocus { get { return 4; } }

        public static int MinimizedNoFocus { get { return 5; } }
    }
}
