// Stand-in for DevExpress.Utils.Svg, used by 023 (StrAuth): an SVG image read from the bytes a .resx holds.
using System;
using System.ComponentModel;
using System.Globalization;
using System.IO;

namespace DevExpress.Utils.Svg
{
    [TypeConverter(typeof(SvgImageConverter))]
    public partial class SvgImage { }

    public class SvgImageConverter : TypeConverter
    {
        public override bool CanConvertFrom(ITypeDescriptorContext context, Type sourceType) => sourceType == typeof(byte[]) || base.CanConvertFrom(context, sourceType);
        public override object ConvertFrom(ITypeDescriptorContext context, CultureInfo culture, object value) => value is byte[] b ? new SvgImage(new MemoryStream(b)) : base.ConvertFrom(context, culture, value);
    }
}
