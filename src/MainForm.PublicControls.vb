Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Form Controls Declarations"

   ''' <summary>
   ''' Public fields such as this one can be read and reassigned from outside the assembly, and a
   ''' reassignment rewires any Handles-bound handlers.
   ''' </summary>
   Public WithEvents LabelVFO As System.Windows.Forms.Label
   ''' <summary>
   ''' Being a TextBox, its Text is a string, so code reading a frequency here must parse it and
   ''' cope with text that does not parse.
   ''' </summary>
   Public WithEvents TextVfoFreq As System.Windows.Forms.TextBox
   Public WithEvents LabelLmLevel As System.Windows.Forms.Label
   Public WithEvents LabelRfAmp As System.Windows.Forms.Label
   Public WithEvents TextVfoStepFreq As System.Windows.Forms.TextBox
   ''' <summary>
   ''' LabelMode0 through LabelMode7 are eight separate fields; their declaration order has no
   ''' effect, and only the names matter to Handles clauses.
   ''' </summary>
   Public WithEvents LabelMode2 As System.Windows.Forms.Label
   Public WithEvents LabelMode1 As System.Windows.Forms.Label
   Public WithEvents LabelMode0 As System.Windows.Forms.Label
   Public WithEvents LabelMode3 As System.Windows.Forms.Label
   Public WithEvents LabelMode4 As System.Windows.Forms.Label
   Public WithEvents LabelMode5 As System.Windows.Forms.Label
   Public WithEvents LabelMode7 As System.Windows.Forms.Label
   Public WithEvents LabelMode6 As System.Windows.Forms.Label
   ''' <summary>
   ''' The five LabelAtt fields each need their own Handles entry for their events to reach code.
   ''' </summary>
   Public WithEvents LabelAtt0 As System.Windows.Forms.Label
   Public WithEvents LabelAttAuto As System.Windows.Forms.Label
   Public WithEvents LabelAtt30 As System.Windows.Forms.Label
   Public WithEvents LabelAtt20 As System.Windows.Forms.Label
   Public WithEvents LabelAtt10 As System.Windows.Forms.Label
   Public WithEvents LabelMute As System.Windows.Forms.Label
    Public WithEvents LabelBank As System.Windows.Forms.Label
   ''' <summary>
   ''' Until an instance is assigned, this field is Nothing and member access throws
   ''' NullReferenceException.
   ''' </summary>
   Public WithEvents LabelIfbw As System.Windows.Forms.Label

#End Region

End Class
