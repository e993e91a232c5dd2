/*
 * Describes the main form that a tree provider receives through SetProviderParameters: its cursor,
 * location, address binding navigator with count label and cancel-search button, detail sub-form
 * holder, MDI parent and help context.
 */
namespace Quatero.KundenInfoSystem.Allgemein
{
    using System.Windows.Forms;

    public interface IBaumKISMainForm
    {
        Cursor Cursor { get; set; }
        System.Drawing.Point Location { get; set; }
        bool SucheAbbrechenClicked { get; set; }
        BindingNavigator BindingNavigatorAdressen { get; set; }
        ToolStripLabel BindingNavigatorAdressenCountLabel { get; set; }
        ToolStripButton BindingNavigatorAdressenSucheAbbrechenButton { get; set; }
        Quatero.Controls.SubFormHolder DetailFormHolder { get; set; }
        Form MDIParent { get; set; }
        Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs EvrovanFormHilfeKontext { get; set; }
    }
}
