 using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Bravara.ClassTax;

namespace Bravara.ClassTax
{
    #region invoice-New

    /// <summary>
    /// DTO for the full tax invoice request
    /// </summary>
    public class TaxInvoiceDto
    {
        /// <summary>
        /// Every invoice carries this request, so the access key, client id and private key are
        /// part of the serialized body, and anything that logs a serialized TaxInvoiceDto writes
        /// them out as well.
        /// </summary>
        public RequestDto Request { get; set; }
        /// <summary>
        /// Main invoice header
        /// </summary>
        public RawInvoiceDto InvoiceHeader { get; set; }

        /// <summary>
        /// List of invoice line items
        /// </summary>
        public List<RawInvoiceItemDto> InvoiceBodies { get; set; }

        /// <summary>
        /// List of payment records
        /// </summary>
        public List<RawInvoicePaymentDto> InvoicePayments { get; set; }
    }



    /// <summary>
    /// Main invoice header DTO
    /// </summary>
    public class RawInvoiceDto
    {
        /// <summary>
        /// All header identifiers and codes are strings, so leading zeros and the exact text are
        /// kept as the caller gives them.
        /// </summary>
        public string Inno { get; set; }            // شماره منحصر به فرد حافظه مالیاتی
        public string Indatim { get; set; }         // زمان صدور صورتحساب
        public string Inty { get; set; }            // الگوی صورتحساب
        public string Inp { get; set; }             // موضوع صورتحساب
        public string Ins { get; set; }             // ساز و کار
        public string Irtaxid { get; set; }         // شماره یکتای صورتحساب مرجع
        public string Tob { get; set; }             // نوع پرداخت ارزی

        public string Bid { get; set; }             // شماره اقتصادی یا کد ملی
        public string Tinb { get; set; }            // شماره مشترک صورتحساب کالا
        public string Bpc { get; set; }             // کد پستی خریدار
        public string Bpn { get; set; }             // کدشعب خریدار

        public string Setm { get; set; }           // نوع تسویه
        public string Insp { get; set; }           // نوع صورتحساب

        public string Cdcn { get; set; }      // شماره سند
        public string Cdcd { get; set; }           // تاریخ سند (تقویم شمسی: yyyy/MM/dd)
        public string Scln { get; set; }           // شماره صورتحساب ثانویه
        public string Scc { get; set; }            // کد شعبه فروشنده/صادرکننده
        public string Crn { get; set; }            // شناسه طرح قرارداد یا پیمان/ ردیف درآمد اختصاصی

        public string Sbc { get; set; }            // مجوز لغو صورتحساب اصلی
        public string Bbc { get; set; }            // محل بار گیری
        public string Ft { get; set; }             // شماره پروانه گمرکی
        public string Tax17 { get; set; }          // مالیات سود کل تعهدی /نقدی

        /// <summary>
        /// This is the only nullable total. With default Newtonsoft settings an unset value is
        /// written as null, while the non-nullable totals below are always written, as 0 when
        /// nothing was assigned.
        /// </summary>
        public decimal? Tprdis { get; set; }        // مجموع مبلغ قبل از کسر تخفیف
        public decimal Tadis { get; set; }         // مجموع تخفیف
        public decimal Tbill { get; set; }         // مجموع خالص صورتحساب
        public decimal Todam { get; set; }          // مجموع سهم مالیاتی نرخ اول کالا و خدمت // جمع مالیات ارزش افزوده
        public decimal Tvam { get; set; }           // مجموع مالیات کالا و خدمت از جمع سهم‌های مالیاتی ردیف‌ها
        public decimal Torv { get; set; }           // مجموع سهم دوم مالیاتی (مالیات ۳٫۶۲ درصد کالا و خدمات)
        public decimal Tocv { get; set; }           // مجموع سهم عوارض در برگشتی
        public decimal Tonw { get; set; }           // مجموع وزن خالص صورتحساب

        public string Tins { get; set; }           // شماره اقتصادی فروشنده
        public string Tinn { get; set; }           // شناسه ملی فروشنده
        public string Bn { get; set; }             // نام خریدار
        public string Taxid { get; set; }          // شماره یکتای مالیاتی صورتحساب
    }


    /// <summary>
    /// Invoice item/body line
    /// </summary>
    public class RawInvoiceItemDto
    {
        /// <summary>
        /// Quantities, amounts and rates on a line are strings, so the caller formats each number
        /// and the JSON carries it as text, not as a number.
        /// </summary>
        public string Sstid { get; set; }        // شناسه آیتم
        public string Sstt { get; set; }         // شرح آیتم
        public string Mu { get; set; }           // واحد اندازه‌گیری
        public string Am { get; set; }           // تعداد یا مقدار
        public string Cut { get; set; }
        public string Exr { get; set; }          //نرخ ارز نرح تسعیر پنجم فروش مربوط به ستون 17
        public string Fee { get; set; }          // مبلغ واحد بدون تخفیف

        public string Ssrv { get; set; }         // مالیات نرخ اول کالا و خدمت
        public string Sscv { get; set; }         // سهم دوم مالیات (۳.۶۲٪)
        public string Dis { get; set; }          // مبلغ تخفیف
        public string Nw { get; set; }           // وزن خالص صورتحساب
        public string Vra { get; set; }          // درصد مالیات کالا
        public string Vam { get; set; }          // مقدار مالیات کالا

        public string Odr { get; set; }          // درصد عوارض بر ارزش افزوده
        public string Odam { get; set; }         // مقدار عوارض بر ارزش افزوده
        public string Odt { get; set; }          // نوع عوارض بر ارزش افزوده

        public string Olr { get; set; }          // درصد عوارض خروج از کشور
        public string Olam { get; set; }         // مقدار عوارض خروج از کشور
        public string Olt { get; set; }          // نوع عوارض خروج از کشور

        public string Bsrn { get; set; }         // شماره ثبت برگه گمرکی
        public string Cun { get; set; }
    }



    /// <summary>
    /// Payment details for invoice
    /// </summary>
    public class RawInvoicePaymentDto
    {
        /// <summary>
        /// Payment fields are strings like the line items, so Pv is sent as text even though it
        /// holds an amount.
        /// </summary>
        public string Pmt { get; set; }          // شماره سریال پرداخت
        public string Pv { get; set; }           // مبلغ پرداختی به ریال
        public string Pdt { get; set; }          // تاریخ پرداخت 
        public string Acn { get; set; }          //شماره حساب پرداخت‌کننده 
        public string Iinn { get; set; }         //شماره اقتصادی صادرکننده چک
        public string Trmn { get; set; }         //شماره پایانه پرداخت‌کننده
        public string Trn { get; set; }          //شماره پیگیری پرداخت
        public string Pcn { get; set; }          //شماره کارت پرداخت‌کننده مشتری 
        public string Pid { get; set; }          //شماره شبا پرداخت‌کننده مشتری 
    }


    /// <summary>
    /// Request DTO that includes authentication info
    /// </summary>
    public class RequestDto
    {
        public string Key { get; set; }           // کلید احراز هویت )Token( کاربر
        public string ClientId { get; set; }      // شناسه پرداخت‌یار
        public string PrivateKey { get; set; }    // کلید خصوصی حافظه مالیاتی
        /// <summary>
        /// A bool defaults to false, so a request that never sets Test is sent as a non-test
        /// request.
        /// </summary>
        public bool Test { get; set; }            // اگر true باشد، درخواست جنبه آزمایشی دارد
    }


    /// <summary>
    /// This wraps an inquiry reply. Newtonsoft matches JSON names to properties without regard to
    /// case by default, so the lower-case code and message still bind to capitalized keys.
    /// </summary>
    public class InquiryResultModelFensaro
    {
        public string code { get; set; }
        public string message { get; set; }
        public InquiryResultModel Data { get; set; }
        public string TaxId { get; set; }
    }

    public class InquiryResultModel
    {
        public string ReferenceNumber { get; set; }
        public string Uid { get; set; }
        public string Status { get; set; }
        /// <summary>
        /// This is typed as object, so Newtonsoft fills nested JSON as a JObject or JArray rather
        /// than a concrete class, and callers must convert it before reading fields.
        /// </summary>
        public Object Data { get; set; }
        public string PacketType { get; set; }
        public string FiscalId { get; set; }
    }

    public class TaxInquiryInvoice
    {
        public RequestDto Request { get; set; }
        /// <summary>
        /// With default settings this is serialized under the lower-case name "referenceNumber",
        /// unlike the capitalized names elsewhere in these types.
        /// </summary>
        public string referenceNumber { get; set; }
    }
    #endregion

}
