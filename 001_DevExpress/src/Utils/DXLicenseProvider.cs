using System;
using System.ComponentModel;

namespace DevExpress.Utils {
    /// <summary>
    /// The products whose controls ask a licence provider for their licence.
    /// </summary>
    public enum ProductKind {
        Charts,
    }

    /// <summary>
    /// The licence a provider hands out. No key exists, so it is always a trial licence.
    /// </summary>
    public sealed class DXLicense : License {
        readonly ProductKind product;

        internal DXLicense(ProductKind product) {
            this.product = product;
        }

        public ProductKind Product { get { return product; } }
        public bool IsTrial { get { return true; } }
        public override string LicenseKey { get { return string.Empty; } }
        public override void Dispose() {
        }
        public override string ToString() {
            return product + " (trial)";
        }
    }

    /// <summary>
    /// Base licence provider: reports the product of the derived provider as unlicensed, every time.
    /// </summary>
    public abstract class DXLicenseProvider : LicenseProvider {
        protected abstract ProductKind Kind { get; }

        public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions) {
            return new DXLicense(Kind);
        }
    }
}
