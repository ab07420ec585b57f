// Stands in for the tax web service SDK's signatory settings (TaxCollectData.Library.Dto.Config):
// the taxpayer's private key that requests are signed with.
namespace TaxCollectData.Library.Dto.Config
{
    public class SignatoryConfig
    {
        public SignatoryConfig(string privateKey)
        {
            PrivateKey = privateKey;
        }

        public string PrivateKey { get; }
    }
}
