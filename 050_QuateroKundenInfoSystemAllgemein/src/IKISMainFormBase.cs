/*
 * Window members of the form returned by KISConnect.KISAnzeigenNeuÖffnen, so callers can show an
 * address, activate it and set its visibility and window state.
 */
namespace Quatero.KundenInfoSystem.Allgemein
{
    using Quatero.Adressen.Allgemein;
    using System.Windows.Forms;

    public interface IKISMainFormBase
    {
        void Activate();
        void ShowAdresse(Adresse Adr);

        FormWindowState EvrovanFormLastWindowState { get; set; }
        bool Visible { get; set; }
        FormWindowState WindowState { get; set; }
    }
}
