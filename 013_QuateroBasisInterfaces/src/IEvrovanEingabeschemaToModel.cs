/*
 * Declares row navigation, adding new rows, a last-row check and recording the last focused
 * element by name.
 */
namespace Quatero.Basis.Interfaces
{
    public interface IEvrovanEingabeschemaToModel
    {
        void MovePrev();
        void MoveNext();
        void SetLastFocusedElement(string Name);
        bool AddNew();
        bool LastRowSelected();
    }
}
