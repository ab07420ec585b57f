// Stands in for the tax web service SDK's tax ID generator (TaxCollectData.Library.Business). The tax ID
// is built here as: fiscal memory ID, the invoice date as days since 1970-01-01 (5 hex digits), the
// invoice serial (10 hex digits) and one check digit over all of them. The local tax service checks
// received tax IDs with the same rule.
using System;
using System.Globalization;

namespace TaxCollectData.Library.Business
{
    public class TaxIdGenerator
    {
        private static readonly DateTime Epoch = new DateTime(1970, 1, 1);

        public string GenerateTaxId(string memoryId, int serial, DateTime date)
        {
            string fiscalId = (memoryId ?? string.Empty).Trim().ToUpperInvariant();
            if (fiscalId.Length == 0)
                throw new ArgumentException("The fiscal memory ID is empty.", nameof(memoryId));
            foreach (char c in fiscalId)
                if (DigitValue(c) < 0)
                    throw new ArgumentException($"The fiscal memory ID '{fiscalId}' holds a character other than a letter or digit.", nameof(memoryId));
            if (serial < 0)
                throw new ArgumentOutOfRangeException(nameof(serial), "The invoice serial is negative.");
            int days = (date.Date - Epoch).Days;
            if (days < 0 || days > 0xFFFFF)
                throw new ArgumentOutOfRangeException(nameof(date), "The invoice date is out of range.");

            string body = fiscalId + days.ToString("X5") + ((long)serial).ToString("X10");
            return body + CheckDigit(body);
        }

        /// <summary>
        /// Reads a tax ID made for the given fiscal memory ID. False when it is not one: wrong prefix,
        /// wrong length, a part that is not hex, or a check digit that does not match.
        /// </summary>
        internal static bool TryRead(string taxId, string fiscalId, out DateTime date, out long serial)
        {
            date = DateTime.MinValue;
            serial = -1;
            if (string.IsNullOrEmpty(taxId) || string.IsNullOrEmpty(fiscalId))
                return false;
            taxId = taxId.Trim().ToUpperInvariant();
            fiscalId = fiscalId.Trim().ToUpperInvariant();
            if (taxId.Length != fiscalId.Length + 16 || !taxId.StartsWith(fiscalId, StringComparison.Ordinal))
                return false;
            string body = taxId.Substring(0, taxId.Length - 1);
            if (taxId[taxId.Length - 1] != CheckDigit(body))
                return false;
            if (!int.TryParse(taxId.Substring(fiscalId.Length, 5), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, out int days)
                || !long.TryParse(taxId.Substring(fiscalId.Length + 5, 10), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, out serial))
                return false;
            date = Epoch.AddDays(days);
            return true;
        }

        private static char CheckDigit(string body)
        {
            int sum = 0;
            for (int i = 0; i < body.Length; i++)
                sum += DigitValue(body[i]) * (i % 9 + 1);
            return (char)('0' + sum % 10);
        }

        private static int DigitValue(char c)
        {
            if (c >= '0' && c <= '9')
                return c - '0';
            if (c >= 'A' && c <= 'Z')
                return c - 'A' + 10;
            if (c >= 'a' && c <= 'z')
                return c - 'a' + 10;
            return -1;
        }
    }
}
