// Stands in for the tax web service SDK's connection properties for a client without a hardware token
// (TaxCollectData.Library.Dto.Properties).
namespace TaxCollectData.Library.Dto.Properties
{
    public class NormalProperties
    {
    }
}
