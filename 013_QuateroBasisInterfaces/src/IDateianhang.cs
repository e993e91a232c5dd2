/*
 * Describes a file attachment by path, bare filename, name and transfer flag.
 */
namespace Quatero.Basis.Interfaces
{
    public interface IDateianhang
    {
        bool Uebertragen { get; set; }
        string Filename { get; set; }
        string FilenameOnly { get; set; }
        string Name { get; set; }
    }
}
