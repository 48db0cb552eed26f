' Holds the designer-managed half of a Windows Forms settings window: one field per control it
' shows, the component container, the constructor and the disposal routine. Building an instance
' first runs the field initializers, which create one Bematech non-fiscal printer object per form,
' and only then calls InitializeComponent. Every control is declared Friend WithEvents, so other
' code in the same assembly can read and set it, and handler methods can attach to its events
' through Handles clauses. Disposal releases the components container before handing off to the
' base Form, which also tears down the form's child controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfiguracao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields below have no initializer, so each holds Nothing until assigned;
    ''' InitializeComponent is the only assignment this constructor makes, so any code that reads a
    ''' control belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form dispose even if releasing the container throws, so the
        ' window handle and child controls are not left alive by a failure here.
        Try
            ' disposing is False on the finalizer path, where other managed objects may already be
            ' finalized and must not be touched, so only the True path disposes the container;
            ' components is Nothing unless something assigned it, hence the null check.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component registered in it.
                components.Dispose()
            End If
        Finally
            ' Passing the same flag through lets Form decide whether to release managed children
            ' as well as its native resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared with the short type name Button, which resolves to the same Windows Forms type as
    ''' the fully qualified declarations only because System.Windows.Forms is imported for this
    ''' code.
    ''' </summary>
    Friend WithEvents btnSair As Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPadrao As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gbPlaca As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These two radio buttons act as an either-or choice only while they share one parent
    ''' container; with AutoCheck on, checking one clears the other without any handler code.
    ''' </summary>
    Friend WithEvents rdbPlacaFechar As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPlacaAbrir As System.Windows.Forms.RadioButton
    Friend WithEvents chkTipoPagamento As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlaca As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Despite the txt prefix this is a NumericUpDown, so its Value is a Decimal held between
    ''' Minimum and Maximum rather than free text, and reading it needs no parsing.
    ''' </summary>
    Friend WithEvents txtMinuto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkReload As System.Windows.Forms.CheckBox
    Friend WithEvents chkObrigarValor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSenha As System.Windows.Forms.CheckBox
    Friend WithEvents cboUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents lblRotuloUsuario As System.Windows.Forms.Label
    Friend WithEvents chkLoginDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkBotaoAtualizar As System.Windows.Forms.CheckBox
    Friend WithEvents chkDesconto As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Tabs appear in the order pages are added to this control's TabPages collection, not in the
    ''' order these TabPage fields are declared.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ConfigInicial As System.Windows.Forms.TabPage
    Friend WithEvents Detalhes As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboLocal As System.Windows.Forms.ComboBox
    Friend WithEvents cboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cboRecepcao As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEstabelecimento As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Also a NumericUpDown; a value typed outside Minimum and Maximum is clamped when the control
    ''' validates, so Value never leaves that range.
    ''' </summary>
    Friend WithEvents txtBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtVertical As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkAcrescimos As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodigoAplicacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblStatusSerial As System.Windows.Forms.Label
    Friend WithEvents gbCampoInicial As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like the other radio pairs, optPessoas and optPlaca exclude each other only when placed in
    ''' the same container.
    ''' </summary>
    Friend WithEvents optPessoas As System.Windows.Forms.RadioButton
    Friend WithEvents optPlaca As System.Windows.Forms.RadioButton
    Friend WithEvents chkIconesStatus As System.Windows.Forms.CheckBox
    Friend WithEvents chkMensagemAbrir As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAtivarBox As System.Windows.Forms.CheckBox
    Friend WithEvents chkMensagemFechar As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This identifier contains a non-ASCII letter, which Visual Basic accepts; renaming it means
    ''' updating every reference, including any Handles clause that names it.
    ''' </summary>
    Friend WithEvents Impressão As System.Windows.Forms.TabPage
    Friend WithEvents chkImpressao As System.Windows.Forms.CheckBox
    Friend WithEvents gbImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopiar As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLinhaRodape3 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtLinhaRodape2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtLinhaRodape1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLinhaCabecalho3 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLinhaCabecalho2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtLinhaCabecalho1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkAvisoImpressao As System.Windows.Forms.CheckBox
    Friend WithEvents chkPerguntaImpressao As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboImpressora As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboPortaComunicacao As System.Windows.Forms.ComboBox
    Friend WithEvents btnTesteImpressora As System.Windows.Forms.Button
    Friend WithEvents chkReImpressao As System.Windows.Forms.CheckBox
    Friend WithEvents chkNaoFiscal As System.Windows.Forms.CheckBox
    Friend WithEvents cboAbas As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboAcrescimo As System.Windows.Forms.ComboBox
    Friend WithEvents Outras As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupAviso As System.Windows.Forms.GroupBox
    Friend WithEvents chkAvisoListagem As System.Windows.Forms.CheckBox
    Friend WithEvents chkAvisoMensagem As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlertaVencido As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlertaAVencer As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddOutros As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCaixaAberto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRotFechamento As System.Windows.Forms.Label
    Friend WithEvents chkFechamento As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockSystem As System.Windows.Forms.CheckBox
    Friend WithEvents chkBuscaCliente As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockSystemButton As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents chkItensPendentes As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A second NumericUpDown for a minute count; its Decimal Value needs converting before use as
    ''' an integer interval.
    ''' </summary>
    Friend WithEvents txtMinutoItensPendentes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pnlImag1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons clear one another only among siblings of the same parent, so whether these ten
    ''' optLivre choices act as one group depends on all of them sitting in the same panel.
    ''' </summary>
    Friend WithEvents optLivre10 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre9 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre8 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre7 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre6 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre5 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre4 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents optLivre1 As System.Windows.Forms.RadioButton
    Friend WithEvents optLivre2 As System.Windows.Forms.RadioButton
    Friend WithEvents optLivre3 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlImag2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The ten optOcupado buttons follow the same rule, and they form a separate group from the
    ''' optLivre set only if the two sets have different parents.
    ''' </summary>
    Friend WithEvents optOcupado10 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado9 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado8 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado7 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado6 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado5 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado4 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents optOcupado1 As System.Windows.Forms.RadioButton
    Friend WithEvents optOcupado2 As System.Windows.Forms.RadioButton
    Friend WithEvents optOcupado3 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents chkAbrirComandaAuto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVenderDerivados As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVenderEstoque As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Another NumericUpDown, so a stock quantity read from it arrives as a clamped Decimal.
    ''' </summary>
    Friend WithEvents txtEstoque As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnRestaurarBD As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level makes this field Private, and with no initializer it starts as Nothing
    ''' until some code in the class assigns it.
    ''' </summary>
    Dim Processor As String

    ''' <summary>
    ''' Public and initialized inline, so one printer object is built for each form instance before
    ''' the constructor body runs, regardless of any printing option chosen in the form, and any
    ''' code holding the form can reach it.
    ''' </summary>
    Public miniPrinter As Bematech.MiniImpressoras.ImpressoraNaoFiscal = New Bematech.MiniImpressoras.ImpressoraNaoFiscal

End Class
