/*
 * Sends mail through a MAPI session control and exposes this to COM through the _clsMAPIMail
 * interface. StartEMailProg must run first, because it creates and signs on the session.
 * CreateMailObject copies that session's SessionID into each new message and returns the composed
 * MAPIMessages object. The caller then passes that object to EditMailObject to send it with a
 * dialog, or to SendMailObject to send it directly. EndEMailProg signs the session off and then
 * runs the base class cleanup.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MSMAPI;
using Quatero.Basis;
using System;
using System.Runtime.InteropServices;

namespace rallaFen
{
  [Guid("4fe8eea2-6edc-4f1c-bcff-12f84daad77d")]
  [ClassInterface(ClassInterfaceType.None)]
  [ComClass("4fe8eea2-6edc-4f1c-bcff-12f84daad77d", "17eda061-5f8c-4333-bea4-18e6098a1a96", "e056acdf-5fd8-4bf4-a9da-4b7a281c1d47")]
  public class clsMAPIMail : clsBaseMailEmpfänger, clsMAPIMail._clsMAPIMail
  {
    /// <summary>
    /// Stays null until StartEMailProg runs, so CreateMailObject and EndEMailProg depend on that
    /// call having come first.
    /// </summary>
    private MAPISession objMAPI;
    /// <summary>
    /// These three ids repeat the values in the Guid and ComClass attributes above, so any change
    /// must be made in both places.
    /// </summary>
    public const string ClassId = "4fe8eea2-6edc-4f1c-bcff-12f84daad77d";
    public const string InterfaceId = "17eda061-5f8c-4333-bea4-18e6098a1a96";
    public const string EventsId = "e056acdf-5fd8-4bf4-a9da-4b7a281c1d47";

    public override string Bezeichnung()
    {
      return "MAPI über OCX";
    }

    public override object CreateMailObject(
      string Betreff,
      string[] MailEmpfänger,
      string[] MailCC,
      string[] MailBCC,
      string MailText,
      string[] Attach)
    {
      MAPIMessages objMAPIMailSink = new MAPIMessages();
      objMAPIMailSink.SessionID = this.objMAPI.SessionID;
      objMAPIMailSink.Compose();
      // Only the first recipient is used, and MailCC and MailBCC are never read. A null array or
      // an empty first entry falls back to the placeholder address.
      if (Information.IsNothing((object) MailEmpfänger) || Operators.CompareString(MailEmpfänger[0], "", true) == 0)
        objMAPIMailSink.RecipAddress = "Empfänger@beispiel.example";
      else
        objMAPIMailSink.RecipAddress = MailEmpfänger[0];
      objMAPIMailSink.MsgSubject = Betreff.ToString();
      objMAPIMailSink.MsgNoteText = MailText.ToString();
      // Likewise only the first attachment path is set. No attachment is set when Attach is null
      // or its first entry is empty.
      if (!Information.IsNothing((object) Attach) && Operators.CompareString(Attach[0], "", true) != 0)
        objMAPIMailSink.AttachmentPathName = Attach[0];
      objMAPIMailSink.ResolveName();
      return objMAPIMailSink;
    }

    public override bool EditMailObject(object MailObject)
    {
      bool flag;
      try
      {
        // The late-bound Send with true asks the control to show its mail dialog. Any exception is
        // caught and reported as false.
        NewLateBinding.LateCall(MailObject, (Type) null, "Send", new object[1]
        {
          (object) true
        }, (string[]) null, (Type[]) null, (bool[]) null, true);
        flag = true;
      }
      catch (Exception ex)
      {
        ProjectData.SetProjectError(ex);
        flag = false;
        ProjectData.ClearProjectError();
      }
      return flag;
    }

    public override bool SendMailObject(object MailObject)
    {
      // Send with false sends without a dialog. Unlike EditMailObject, exceptions here reach the
      // caller, so true only means that no error was raised.
      NewLateBinding.LateCall(MailObject, (Type) null, "send", new object[1]
      {
        (object) false
      }, (string[]) null, (Type[]) null, (bool[]) null, true);
      return true;
    }

    public override bool StartEMailProg()
    {
      this.objMAPI = new MAPISession();
      this.objMAPI.SignOn();
      return true;
    }

    public override void EndEMailProg()
    {
      this.objMAPI.SignOff();
      base.EndEMailProg();
    }

    [Guid("17eda061-5f8c-4333-bea4-18e6098a1a96")]
    [ComVisible(true)]
    public interface _clsMAPIMail
    {
      [DispId(1)]
      string Bezeichnung();

      [DispId(2)]
      object CreateMailObject(
        string Betreff,
        string[] MailEmpfänger,
        string[] MailCC,
        string[] MailBCC,
        string MailText,
        string[] Attach);

      [DispId(3)]
      bool EditMailObject(object MailObject);

      [DispId(4)]
      bool SendMailObject(object MailObject);

      [DispId(5)]
      bool StartEMailProg();

      [DispId(6)]
      void EndEMailProg();
    }
  }
}
