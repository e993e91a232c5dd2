/*
 * Contract for the tree provider built by KISConnect.CreateKISBaumProvider, which sets its
 * parameters before calling Init.
 */
namespace Quatero.KundenInfoSystem.Allgemein
{
    using Quatero.Adressen.Allgemein;
    using System.Windows.Forms;

    public interface IKISBaumProvider
    {
        bool BearbeitenStatus { get; set; }

        void Dispose();
        void Init();
        void SetProviderParameters(TreeView Baum, TreeNode MainNode, IBaumKISMainForm MainForm);
        /// <summary>
        /// Passes the address to show in the tree; callers supply an Adresse.
        /// </summary>
        void ShowAdresse(Adresse SuchAdr);
    }
}
