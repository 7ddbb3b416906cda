/*
 * Declares the delegate signatures for application events that fire before a document is deleted,
 * printed or saved, before printing in general and before shipping selection, plus GUID-tagged
 * enums for API instance kinds, data link sources and quote line types and attributes. Each
 * delegate takes bCancel as an in-out reference, so a value the handler assigns is passed back to
 * the code that raised the event. The delegates are marked not COM-visible, while each enum
 * carries a fixed GUID for COM type identity.
 */
using System;
using System.Runtime.InteropServices;

namespace DorvoTec
{
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void __Application_BeforeDeleteDocumentEventHandler([In] short iSource, [In] int lDocID, [In, Out] ref bool bCancel);
	
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void __Application_BeforePrintDocumentEventHandler([In] short iPrintMethod, [In] short iLayoutType, [In, MarshalAs(UnmanagedType.BStr)] string sLayoutFileName, [In, Out] ref bool bCancel);
	
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void __Application_BeforePrintEventHandler([In, Out] ref bool bCancel);
	
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void __Application_BeforeSaveDocumentEventHandler([In] short iSaveAction, [In, Out] ref bool bCancel);
	
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void __Application_BeforeShippingSelectionEventHandler([In, Out] ref bool bCancel);
	
	[Guid("DFAA040F-0E91-4E5C-87D1-8B81C5017F69")]
	public enum qwAPIInstanceTypes
	{
		qwAIExternal = 0,
		qwAIInternal = 1,
	}
	
	[Guid("7AE0CC2A-1466-11D8-862D-0002B387F5BC")]
	public enum qwLDFLinkType
	{
		qwNative = 0,
		qwAccess = 1,
		qwTechData = 2,
		qwIngram = 3,
		qwMSSQL = 4,
		qwODBC = 5,
		qwOLEDB = 6,
		qwQuickBooks = 7,
		qwSalesforce = 8,
		qwExcel = 9,
		qwSYNNEX = 10,
		qwPeachtree = 11,
		qwAccess2007 = 12,
		qwDataFeedFile = 13,
		qwEtilize = 14,
		qwSearchCenter = 15,
		qwConnectWise = 16,
		qwAutotaskProducts = 17,
		qwAutotaskServices = 18,
	}
	
	[Guid("7AE0CC24-1466-11D8-862D-0002B387F5BC")]
	public enum qwLineAttributeConstants
	{
		qwLineAttributeNone = 0,
		qwLineAttributeExclude = 1,
		qwLineAttributeHidePrice = 2,
		qwLineAttributeDontPrint = 4,
		qwLineAttributeGroupMember = 8,
		qwLineAttributeOption = 16,
		qwLineAttributeAltIsOverided = 32,
		qwLineAttributePrintPicture = 64,
		qwLineAttributeIsRecurring = 128,
		qwLineAttributeSelectedOption = 256,
	}
	
	[Guid("7AE0CC23-1466-11D8-862D-0002B387F5BC")]
	public enum qwLineTypeConstants
	{
		qwLineTypeProductService = 1,
		qwLineTypeComment = 2,
		qwLineTypeSubTotal = 4,
		qwLineTypeGroupHeader = 8,
		qwLineTypeRunningSubTotal = 16,
		qwLineTypePercentDiscount = 64,
		qwLineTypePercentCharge = 128,
	}
}
