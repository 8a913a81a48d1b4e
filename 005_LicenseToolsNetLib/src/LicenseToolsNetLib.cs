/*
 * Wraps a native licensing API in managed classes through unsafe pointers. LicTools holds a
 * pointer to a native LicUtils object and forwards instance calls to it, while error state,
 * activation data and the host name come from LicUtils statics. List queries turn a native
 * LicFulfillments collection into an ArrayList of LicFulfillment wrappers, each holding one native
 * fulfillment pointer and copying its wide-character strings into managed strings. USERINFO is
 * copied field by field into a native LICUSERINFO through unmanaged UTF-16 buffers, which
 * freeGrUSERINFO must later release. Both wrapper classes release their native object in Dispose
 * and then null the pointer.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace LicenseToolsNetLib
{
	/// <summary>
	/// Managed view of one native fulfillment record; every getter dereferences m_pLicFID, so it
	/// must be non-null when called.
	/// </summary>
	public unsafe class LicFulfillment : IDisposable
	{
      /// <summary>
      /// Native record read by every getter; set to null once Destruct or DestructLazy has run.
      /// </summary>
      private LicenseAPI.LicFulfillment* m_pLicFID ;
      
      /// <summary>
      /// Copies the whole struct that objectSrc points at into the memory m_pLicFID already points
      /// at, so both pointers must be valid and the wrapper keeps its own address.
      /// </summary>
      public void op_Assign( LicenseAPI.LicFulfillment* objectSrc )
      {
         *this.m_pLicFID = *objectSrc;
      }

      /// <summary>
      /// Calls __delDtor with 1 on the native object and clears the pointer, so a second call finds
      /// null and does nothing.
      /// </summary>
      private void Destruct()
      {
         if ( this.m_pLicFID != null) 
         {
            this.m_pLicFID->__delDtor( 1u );
            this.m_pLicFID = null;
         }
      }

      /// <summary>
      /// Same steps as Destruct; Dispose(false) routes here.
      /// </summary>
      private void DestructLazy()
      {
         if ( this.m_pLicFID != null) 
         {
            this.m_pLicFID->__delDtor( 1u );
            this.m_pLicFID = null;
         }
      }
      
      public LicenseAPI.LicFulfillment *asLicFul()
      {
         return this.m_pLicFID;
      }
      
      /// <summary>
      /// new string(char*) copies characters up to the first null terminator into a managed string;
      /// a null pointer gives an empty string. The other string getters below follow the same
      /// pattern.
      /// </summary>
      public string getFulfillID()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getFulfillID();
         return new string(pStr_b);
      }

      public string getEntlID()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getEntlID();
         return new string(pStr_b);
      }

      public string getFeatures()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getFeatures();
         return new string(pStr_b);
      }

      public string getProductID()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getProductID();
         return new string(pStr_b);
      }
      
      /// <summary>
      /// Returns the native int unchanged; no bit meanings are decoded here.
      /// </summary>
      public int getTrustedFlags()
      {
         int ret;
         ret = this.m_pLicFID->getTrustedFlags();
         return ret;
      }

      public string getExpirationDate()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getExpirationDate();
         return new string(pStr_b);
      }


      /// <summary>
      /// Unsigned, so the native count comes through without a sign conversion.
      /// </summary>
      public uint getCount()
      {
         uint ret;
         ret = this.m_pLicFID->getCount();
         return ret;
      }

      public int getIsDisabled()
      {
         int ret;
         ret = this.m_pLicFID->getIsDisabled();
         return ret;
      }

      public int getType()
      {
         int ret;
         ret = this.m_pLicFID->getType();
         return ret;
      }

      public string getSN()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getSN();
         return new string(pStr_b);
      }

      public string getHardwareLock()
      {
         Char *pStr_b;
         pStr_b =  this.m_pLicFID->getHardwareLock();
         return new string(pStr_b);
      }


		/// <summary>
		/// Both branches release the native object; isDisposing only selects Destruct or
		/// DestructLazy.
		/// </summary>
		protected virtual void Dispose( [MarshalAs (UnmanagedType.U1)] bool isDisposing)
		{
			if(isDisposing)
			{
            this.Destruct();
			}
			else
			{
               this.DestructLazy();
			}
		}
		
		/// <summary>
		/// After Dispose(true) has released the native object, SuppressFinalize tells the runtime
		/// not to run a finalizer for this instance.
		/// </summary>
		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
      
	};


	/// <summary>
	/// Managed user details with 15 string fields, each matching a wide-character pointer field of
	/// LicenseAPI.LICUSERINFO by name. A null field is allowed and becomes a null native pointer.
	/// </summary>
	public class USERINFO
	{
		public string strCountry;
		public string strCompany;
		public string strName;
		public string strAdress;
		public string strTown;
		public string strRegion;
		public string strZip;
		public string strMail;
		public string strTel;
		public string strFax;
		public string strSeller;
		public string strActivity;
		public string strLicense;
		public string strInfoEmail;
		public string strCountryAbrev;
	};

	/// <summary>
	/// Date and time parts held as plain ints, one field each, from year down to milliseconds.
	/// </summary>
	public class SYSTIME
	{
      public int wYear;
      public int wMonth;
      public int wDayOfWeek;
      public int wDay;
      public int wHour;
      public int wMinute;
      public int wSecond;

      public int wMilliseconds;
	};


	/// <summary>
	/// Entry point to the native LicUtils API. Static members call LicUtils statics and need no
	/// instance, while instance members dereference m_pLicUtils and need it to be non-null.
	/// </summary>
	public unsafe class LicTools : IDisposable
	{
      // Type enum eAction
      public enum eAction
      {
      	/// <summary>
      	/// kUndefined is 0, so a zero-initialised eAction reads as undefined.
      	/// </summary>
      	kReturn = 3, 	kRepair = 2, 	kActivate = 1, 	kUndefined = 0, 	
       };
      
      /// <summary>
      /// Native utility object used by the instance methods; Destruct and DestructLazy null it
      /// after releasing it.
      /// </summary>
      private LicenseAPI.LicUtils* m_pLicUtils;
      
      /// <summary>
      /// Calls __delDtor with 1 and nulls the pointer, so repeated Dispose calls are harmless.
      /// </summary>
      private void Destruct()
      {
         if ( this.m_pLicUtils != null) 
         {
            this.m_pLicUtils->__delDtor( 1u );
            this.m_pLicUtils = null;
         }
      }

      private void DestructLazy()
      {
         if ( this.m_pLicUtils != null) 
         {
            this.m_pLicUtils->__delDtor( 1u );
            this.m_pLicUtils = null;
         }
      }
      
      /// <summary>
      /// Forwards to the native object and returns its int result unchanged.
      /// </summary>
      public int readTSLicenses()
      {
         int ret;
         ret = this.m_pLicUtils->readTSLicenses();
         return ret;
      }

      /// <summary>
      /// Reads error text from the native library's static state, so it needs no LicTools instance.
      /// </summary>
      public static string getLastError()
      {
         Char *pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getLastError();
         return new string(pStr_b);
      }

      /// <summary>
      /// The major, ops, minor and system error numbers below each return one native static int
      /// unchanged.
      /// </summary>
      public static int getMajorErrorNo()
      {
         int ret;
         ret = LicenseAPI.LicUtils.getMajorErrorNo();
         return ret;
      }

      public static int getOpsError()
      {
         int ret;
         ret = LicenseAPI.LicUtils.getOpsError();
         return ret;
      }

      public static int getMinorErrorNo()
      {
         int ret;
         ret = LicenseAPI.LicUtils.getMinorErrorNo();
         return ret;
      }

      public static int getSysErrorNo()
      {
         int ret;
         ret = LicenseAPI.LicUtils.getSysErrorNo();
         return ret;
      }

      /// <summary>
      /// Clears the native static error state that the getters above read.
      /// </summary>
      public static void resetLastError()
      {
         LicenseAPI.LicUtils.resetLastError();
      }


      /// <summary>
      /// Fetches the native collection, then wraps each element returned by getLicAt in a new
      /// LicFulfillment and adds it to a fresh ArrayList. If nbLics returns 0, the list comes back
      /// empty rather than null.
      /// </summary>
      public ArrayList getLicensesOK()
      {
         
         // local declarations
         int i;
         ArrayList pList = null;
         LicenseAPI.LicFulfillments* pLicFulfilments;
         LicFulfillment myelm = null;
            
         // code
         pList = new ArrayList();
         pLicFulfilments =  this.m_pLicUtils->getLicensesOK();
         // nbLics is called again on each pass, so the loop stops at whatever count the native
         // collection reports at that moment.
         for (i = 0; i < pLicFulfilments->nbLics(); i++)
         {
            myelm = new LicFulfillment(pLicFulfilments->getLicAt( i ) );

            pList.Add( myelm );
         }

         return pList;
      }


      /// <summary>
      /// Same wrap-and-collect loop as getLicensesOK, over the collection from getLicensesRepair.
      /// </summary>
      public ArrayList getLicensesRepair()
      {
         
         // local declarations
         int i;
         ArrayList pList = null;
         LicenseAPI.LicFulfillments* pLicFulfilments;
         LicFulfillment myelm = null;
            
         // code
         pList = new ArrayList();
         pLicFulfilments =  this.m_pLicUtils->getLicensesRepair();
         for (i = 0; i < pLicFulfilments->nbLics(); i++)
         {
            myelm = new LicFulfillment(pLicFulfilments->getLicAt( i ) );

            pList.Add( myelm );
         }

         return pList;
      }

      /// <summary>
      /// Same wrap-and-collect loop, over the borrowed-license collection.
      /// </summary>
      public ArrayList getLicensesBorrowed()
      {
         
         // local declarations
         int i;
         ArrayList pList = null;
         LicenseAPI.LicFulfillments* pLicFulfilments;
         LicFulfillment myelm = null;
            
         // code
         pList = new ArrayList();
         pLicFulfilments =  this.m_pLicUtils->getLicensesBorrowed();
         for (i = 0; i < pLicFulfilments->nbLics(); i++)
         {
            myelm = new LicFulfillment(pLicFulfilments->getLicAt( i ) );

            pList.Add( myelm );
         }

         return pList;
      }

      /// <summary>
      /// Returns whatever collection the native cleanupExpiredLicenses call hands back, wrapped
      /// element by element in the same way.
      /// </summary>
      public ArrayList cleanupExpiredLicenses()
      {
         
         // local declarations
         int i;
         ArrayList pList = null;
         LicenseAPI.LicFulfillments* pLicFulfilments;
         LicFulfillment myelm = null;
            
         // code
         pList = new ArrayList();
         pLicFulfilments =  this.m_pLicUtils->cleanupExpiredLicenses();
         for (i = 0; i < pLicFulfilments->nbLics(); i++)
         {
            myelm = new LicFulfillment(pLicFulfilments->getLicAt( i ) );

            pList.Add( myelm );
         }

         return pList;
      }

      /// <summary>
      /// Same loop, over the collection returned by the native cleanup of expired borrowed
      /// licenses.
      /// </summary>
      public ArrayList cleanupExpiredBorrowedLicenses()
      {
         
         // local declarations
         int i;
         ArrayList pList = null;
         LicenseAPI.LicFulfillments* pLicFulfilments;
         LicFulfillment myelm = null;
            
         // code
         pList = new ArrayList();
         pLicFulfilments =  this.m_pLicUtils->cleanupExpiredBorrowedLicenses();
         for (i = 0; i < pLicFulfilments->nbLics(); i++)
         {
            myelm = new LicFulfillment(pLicFulfilments->getLicAt( i ) );

            pList.Add( myelm );
         }

         return pList;
      }
      
      

      /// <summary>
      /// Static call, so it can run without a LicTools instance.
      /// </summary>
      public static int isUserRegistered()
      {
         int ret;
         ret = LicenseAPI.LicUtils.isUserRegistered();
         return ret;
      }
      
      /// <summary>
      /// The Int32 flag is passed through unchanged to the native install call, and its int result
      /// is returned as is.
      /// </summary>
      public int installApplicationLicense( Int32 bFirstActivationInThisSession)
      {
         int ret;
         ret = this.m_pLicUtils->installApplicationLicense( bFirstActivationInThisSession );
         return ret;
      }
      
      public static int killIfUnKilled2009License()
      {
         int ret;
         ret = LicenseAPI.LicUtils.killIfUnKilled2009License();
         return ret;
      }

      public static int unKill2009License()
      {
         int ret;
         ret = LicenseAPI.LicUtils.unKill2009License();
         return ret;
      }

      /// <summary>
      /// Returns its result through the ref parameter rather than as a return value, overwriting
      /// any string the caller passed in.
      /// </summary>
      public static void getThisHostName(ref string strHostName)
      {
         char* pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getThisHostName();
         strHostName = new string(pStr_b);
      }
      
      public static void startOfflineActivation()
      {
         LicenseAPI.LicUtils.startOfflineActivation();
      }
      
      /// <summary>
      /// Copies the native wide string into a managed string, as do the activation-code and product
      /// getters below.
      /// </summary>
      public static string getSerialNumber()
      {
         Char *pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getSerialNumber();
         return new string(pStr_b);
      }


      public static string getActivationCode()
      {
         Char *pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getActivationCode();
         return new string(pStr_b);
      }


      public static string getLastActivationProductName()
      {
         Char *pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getLastActivationProductName();
         return new string(pStr_b);
      }

      public static string getLastActivationProductVersion()
      {
         Char *pStr_b;
         pStr_b =  LicenseAPI.LicUtils.getLastActivationProductVersion();
         return new string(pStr_b);
      }
      
      
      /// <summary>
      /// Makes an unmanaged null-terminated UTF-16 copy of strToConvert, hands it to the native
      /// converter, and frees the copy straight after. The native side therefore cannot keep the
      /// pointer once the call returns.
      /// </summary>
      public static void convertSysStringToAstString( string strToConvert, AstString* strResult )
      {
         // local declarations
         void *pStr;
         IntPtr nativeCharArray;

         // StringToHGlobalUni returns IntPtr.Zero for a null string, so the native converter then
         // gets a null pointer.
         nativeCharArray = Marshal.StringToHGlobalUni(strToConvert);
         pStr = nativeCharArray.ToPointer();
         LicenseAPI.LicUtils.convertSysStringToAstString( strResult, (Char *) pStr );
         nativeCharArray = new IntPtr( pStr );
         // FreeHGlobal accepts IntPtr.Zero, so the null-input case reaches here without trouble.
         Marshal.FreeHGlobal( nativeCharArray );
      }
      
      
      /// <summary>
      /// Allocates an unmanaged UTF-16 copy and stores its address in *strResult. Ownership passes
      /// to the caller, which must release it with FreeHGlobal, as freeGrUSERINFO does.
      /// </summary>
      private static void convertSysStringToWChar( string strToConvert, Char** strResult )
      {
         IntPtr nativeCharArray;
         void *pStr;

         nativeCharArray = Marshal.StringToHGlobalUni( strToConvert );
         pStr = nativeCharArray.ToPointer();
         *strResult = (Char *) pStr;
      }


      /// <summary>
      /// Frees every non-null string buffer in the native struct with FreeHGlobal and sets each
      /// freed field to null. A second call, or a call on fields that were never filled, therefore
      /// frees nothing twice.
      /// </summary>
      private static void freeGrUSERINFO(LicenseAPI.LICUSERINFO* grUserInfo)
      {
         IntPtr nativeCharArray;

         // A null check guards each field, so a field that came from a null USERINFO string (a
         // zero pointer) is skipped.
         if ((*grUserInfo).strCountry != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strCountry );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strCountry = null;
         }
    
         if ((*grUserInfo).strCompany != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strCompany );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strCompany = null;
         }
     
         if ((*grUserInfo).strName != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strName );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strName = null;
         }
     
         if ((*grUserInfo).strAdress != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strAdress );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strAdress = null;
         }
     
         if ((*grUserInfo).strTown != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strTown );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strTown = null;
         }
     
         if ((*grUserInfo).strRegion != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strRegion );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strRegion = null;
         }

         if ((*grUserInfo).strZip != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strZip );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strZip = null;
         }
     
         if ((*grUserInfo).strMail != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strMail );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strMail = null;
         }
     
         if ((*grUserInfo).strTel != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strTel );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strTel = null;
         }
     
         if ((*grUserInfo).strFax != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strFax );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strFax = null;
         }

         if ((*grUserInfo).strSeller != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strSeller );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strSeller = null;
         }
     
         if ((*grUserInfo).strActivity != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strActivity );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strActivity = null;
         }
     
         if ((*grUserInfo).strLicense != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strLicense );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strLicense = null;
         }
     
         if ((*grUserInfo).strInfoEmail != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strInfoEmail );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strInfoEmail = null;
         }

         if ((*grUserInfo).strCountryAbrev != null)
         {
            nativeCharArray = new IntPtr( (*grUserInfo).strCountryAbrev );
            Marshal.FreeHGlobal( nativeCharArray );
            (*grUserInfo).strCountryAbrev = null;
         }
      }

      /// <summary>
      /// Fills all 15 LICUSERINFO string fields with newly allocated unmanaged copies of the
      /// USERINFO strings. Any earlier pointers in those fields are overwritten without being
      /// freed, and the struct must go through freeGrUSERINFO once the native side is done with it.
      /// For example, a null strFax becomes a null native strFax, which freeGrUSERINFO then skips.
      /// </summary>
      private static void convertGSNetUSERINFOToGrUSERINFO( USERINFO userInfo, LicenseAPI.LICUSERINFO* grUserInfo)
      {
         convertSysStringToWChar( userInfo.strCountry, &((*grUserInfo).strCountry) );

         convertSysStringToWChar( userInfo.strCompany, &((*grUserInfo).strCompany) );
     
         convertSysStringToWChar( userInfo.strName, &((*grUserInfo).strName) );
      
         convertSysStringToWChar( userInfo.strAdress, &((*grUserInfo).strAdress) );
      
         convertSysStringToWChar( userInfo.strTown, &((*grUserInfo).strTown) );
      
         convertSysStringToWChar( userInfo.strRegion, &((*grUserInfo).strRegion) );

         convertSysStringToWChar( userInfo.strZip, &((*grUserInfo).strZip) );
      
         convertSysStringToWChar( userInfo.strMail, &((*grUserInfo).strMail) );
      
         convertSysStringToWChar( userInfo.strTel, &((*grUserInfo).strTel) );
      
         convertSysStringToWChar( userInfo.strFax, &((*grUserInfo).strFax) );

         convertSysStringToWChar( userInfo.strSeller, &((*grUserInfo).strSeller) );
      
         convertSysStringToWChar( userInfo.strActivity, &((*grUserInfo).strActivity) );
      
         convertSysStringToWChar( userInfo.strLicense, &((*grUserInfo).strLicense) );
      
         convertSysStringToWChar( userInfo.strInfoEmail, &((*grUserInfo).strInfoEmail) );

         convertSysStringToWChar( userInfo.strCountryAbrev, &((*grUserInfo).strCountryAbrev) );
      }

	/// <summary>
	/// Both branches release the native LicUtils object; isDisposing only picks between Destruct
	/// and DestructLazy.
	/// </summary>
	protected virtual void Dispose( [MarshalAs (UnmanagedType.U1)] bool isDisposing)
	{
		if(isDisposing)
		{
			this.Destruct();
		}
		else
		{
				this.DestructLazy();
		}
	}
	
	/// <summary>
	/// Releases the native object now and stops the runtime from running a finalizer for this
	/// instance later.
	/// </summary>
	public void Dispose()
	{
		Dispose(true);
		GC.SuppressFinalize(this);
	}
      
	};

};
