// Stands in for the tax web service SDK's entry point (TaxCollectData.Library.Business): the shared
// TaxApiService.Instance, set up once with the taxpayer's fiscal memory ID and key, and its TaxApis,
// which here talk to the local tax service (Service/LocalTaxService.cs) instead of the national one.
using System;
using TaxCollectData.Library.Dto.Config;
using TaxCollectData.Library.Dto.Properties;
using TaxCollectData.Library.Service;

namespace TaxCollectData.Library.Business
{
    public sealed class TaxApiService
    {
        public static TaxApiService Instance { get; } = new TaxApiService();

        private TaxApis _taxApis;

        private TaxApiService()
        {
        }

        public TaxIdGenerator TaxIdGenerator { get; } = new TaxIdGenerator();

        public TaxApis TaxApis
        {
            get
            {
                if (_taxApis == null)
                    throw new InvalidOperationException("TaxApiService.Instance.Init has not been called.");
                return _taxApis;
            }
        }

        /// <summary>
        /// Sets the identity every later call uses. Calling it again replaces the identity and drops the
        /// token taken under the previous one. The stand-in service runs in process, so apiUrl (the
        /// national service's address) and the connection properties are not used.
        /// </summary>
        public void Init(string clientId, SignatoryConfig signatoryConfig, NormalProperties properties, string apiUrl)
        {
            if (signatoryConfig == null)
                throw new ArgumentNullException(nameof(signatoryConfig));
            _taxApis = new TaxApis(LocalTaxService.Shared, (clientId ?? string.Empty).Trim(), signatoryConfig);
        }
    }
}
