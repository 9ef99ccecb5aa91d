' Declares the form's controls, menu items and timers as WithEvents fields of a partial class, so
' that event handlers elsewhere in the class can attach to them through Handles clauses. Every
' field except one is declared without New, so each stays Nothing until a control is assigned to
' it. A Handles binding is wired when the field is assigned, and reassigning the field moves the
' binding to the new object. Friend access lets code in the same assembly reach these controls.
Partial Public Class Form1
    ''' <summary>
    ''' The labels and group boxes hold no logic here; their text and layout are set wherever the
    ''' controls are created and placed.
    ''' </summary>
    Friend WithEvents gongnengquLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents shitibianhaoLabel As System.Windows.Forms.Label
    Friend WithEvents shitineirongLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chutimoshiLabel As System.Windows.Forms.Label
    Friend WithEvents shitiliexingLabel As System.Windows.Forms.Label
    Friend WithEvents kaoshizhuangtaiLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside the range from Minimum to Maximum throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents jindutiaoProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents tiaoguoshitiLabel As System.Windows.Forms.Label
    Friend WithEvents wanchengshitiLabel As System.Windows.Forms.Label
    Friend WithEvents shitizhongshuLabel As System.Windows.Forms.Label
    Friend WithEvents kaoshijishiLabel As System.Windows.Forms.Label
    Friend WithEvents xianzaishijianLabel As System.Windows.Forms.Label
    Friend WithEvents xianshidaanButton As System.Windows.Forms.Button
    Friend WithEvents kaishikaoshiButton As System.Windows.Forms.Button
    Friend WithEvents tijiaoshijuanButton As System.Windows.Forms.Button
    Friend WithEvents zantingkaoshiButton As System.Windows.Forms.Button
    Friend WithEvents tuichukaochangButton As System.Windows.Forms.Button
    Friend WithEvents jixukaoshiButton As System.Windows.Forms.Button
    Friend WithEvents tiaoguobentiButton As System.Windows.Forms.Button
    Friend WithEvents tingzhikaoshiButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents wendaButton As System.Windows.Forms.Button
    Friend WithEvents mingcijieshiButton As System.Windows.Forms.Button
    Friend WithEvents panduanshitiButton As System.Windows.Forms.Button
    Friend WithEvents duoxuanButton As System.Windows.Forms.Button
    Friend WithEvents danxuanshitiButton As System.Windows.Forms.Button
    Friend WithEvents cuotimoshiButton As System.Windows.Forms.Button
    Friend WithEvents suijimoshiButton As System.Windows.Forms.Button
    Friend WithEvents shunxumoshiButton As System.Windows.Forms.Button
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes. A MainMenu shows only once
    ''' it is assigned to the form's Menu property, and each MenuItem raises Click through its
    ''' WithEvents field.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each Timer ticks on its own Interval. A Windows Forms Timer raises Tick on the UI thread, so
    ''' handlers may update controls directly, and it does nothing until Enabled is set or Start is
    ''' called.
    ''' </summary>
    Friend WithEvents kaoshijishiTimer1 As System.Windows.Forms.Timer
    Friend WithEvents xianzaishijianTimer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents huidacuowuLabel As System.Windows.Forms.Label
    Friend WithEvents huidazhengqueLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents cuotiliexingLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Unlike the other fields, this Label is created when the form object is constructed, so it is
    ''' never Nothing. It appears only once it is added to a container's Controls collection.
    ''' </summary>
    Friend WithEvents shitidaanxianshiLabel As New System.Windows.Forms.Label
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents julikaoshishijianLabel As System.Windows.Forms.Label

End Class
