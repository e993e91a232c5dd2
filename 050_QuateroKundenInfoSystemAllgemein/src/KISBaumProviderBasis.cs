/*
 * Holds two string constants: an image key and a tree name tag.
 */
namespace Quatero.KundenInfoSystem.Allgemein
{
    public class KISBaumProviderBasis
    {
        public const string ADRESSE_IMAGE_KEY = "AdressenBlau";
        public const string KISBAUM_NAME_TAG = "KISBaum";
    }
}
