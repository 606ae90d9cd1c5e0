// Stand-in for DevExpress.Office.DigitalSignatures.HashAlgorithmType, added for 006_SW's __PDF,
// whose callers (027, 028) name the hash of a signature with it.
namespace DevExpress.Office.DigitalSignatures
{
    public enum HashAlgorithmType { SHA1, SHA256, SHA384, SHA512 }
}
