/*
 * Declares a COM interop interface for an Access application object with a single member, Run,
 * which calls a named procedure in the running Access instance with up to thirty arguments. The
 * Guid and TypeIdentifier attributes let the runtime treat this locally declared interface as
 * equivalent to the type library's interface with the same GUID. Only the members declared here
 * can be called through it.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Access
{

    [ComImport]
    [Guid("68CCE6C0-6129-101B-AF4E-00AA003F0F07")]
    [TypeIdentifier]
    public interface _Application
    {
        /// <summary>
        /// The procedure name is sent as a BSTR, and each argument and the result as a VARIANT.
        /// DispId 2134 identifies Run on the dispatch side. All thirty arguments are optional ref
        /// parameters, so a caller fills the unused slots with Missing.Value, which COM receives as
        /// an omitted argument. The callers in this document do exactly that.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Run([In][MarshalAs(UnmanagedType.BStr)] string Procedure, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg1, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg2, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg3, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg4, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg5, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg6, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg7, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg8, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg9, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg10, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg11, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg12, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg13, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg14, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg15, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg16, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg17, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg18, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg19, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg20, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg21, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg22, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg23, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg24, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg25, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg26, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg27, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg28, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg29, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Arg30);
    }

}
