Namespace TalviVan
Partial Public Class FrmConfiguraSistema
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Switches every overtime criterion control on or off together with chkAplicarCriterios. Only
  ''' Enabled changes, so typed values and check states are kept while the criteria are off. A
  ''' control added to this group has to be listed in both branches, or it will be left in the wrong
  ''' state. Without a Handles clause this runs only where it is attached or called.
  ''' </summary>
  Private Sub SetOvertimeCriteriaEnabled(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Checked is read when the handler runs, so a handler attached to CheckedChanged sees the new
    ' state.
    If chkAplicarCriterios.Checked Then
      ' The DE and HASTA boxes of each range are switched on the same line, so the start and end
      ' of a range are never left in different states. Three such pairs are listed, and
      ' chkCalcularHE2Desde follows them.
      txtHrExSenDE.Enabled = True : txtHrExSenHASTA.Enabled = True
      ' Enabled does not touch Text. Values typed before the criteria were switched off reappear
      ' unchanged, and any code that saves the form still reads them in either state.
      txtHrExDobDE.Enabled = True : txtHrExDobHASTA.Enabled = True
      txtHrExTriDE.Enabled = True : txtHrExTriHASTA.Enabled = True
      ' In WinForms a child control reports Enabled as False while its container is disabled.
      ' Setting True here therefore takes visible effect only when the control's parent is enabled
      ' too.
      chkCalcularHE2Desde.Enabled = True

      ' The two maximum boxes, the incidence combo and the multiples box form the second block.
      ' The combo keeps its selected item while disabled, since Enabled leaves the selection
      ' alone.
      txtMaximoHorasExtrasEnUnDia.Enabled = True
      txtMaximoHorasExtrasEnUnPeriodo.Enabled = True
      cmbIncidenciaHorasExtrasExcedentes.Enabled = True
      ' These are independent assignments with no order between them. The blank lines only group
      ' them for reading, so a control can move between blocks without any change in behaviour.
      txtMinsHE_Multiplos.Enabled = True

      ' The two checkboxes keep their Checked value while disabled. The user cannot toggle them,
      ' but code can still set or read them.
      chkHrExAntesHET.Enabled = True
      chkHrExDespuesHST.Enabled = True

      ' This is the last block, three day-related checkboxes. A new checkbox of this kind goes
      ' here, and its False assignment goes in the same place in the Else branch.
      chkHrExComidaNoReg.Enabled = True
      chkHrExDiasDeDescanso.Enabled = True
      chkHrExDiasInhabiles.Enabled = True

    Else
      ' This list must match the one above, control for control.
      txtHrExSenDE.Enabled = False : txtHrExSenHASTA.Enabled = False
      ' This follows the True branch pair for pair and in the same order. That makes a control
      ' missing from one side easy to spot when the two branches are compared.
      txtHrExDobDE.Enabled = False : txtHrExDobHASTA.Enabled = False
      txtHrExTriDE.Enabled = False : txtHrExTriHASTA.Enabled = False
      ' If one of these controls has the focus when it is disabled, WinForms moves the focus on to
      ' another control.
      chkCalcularHE2Desde.Enabled = False

      ' Code can still fill a disabled text box. Loading saved settings into these boxes therefore
      ' works whatever state chkAplicarCriterios is in.
      txtMaximoHorasExtrasEnUnDia.Enabled = False
      txtMaximoHorasExtrasEnUnPeriodo.Enabled = False
      cmbIncidenciaHorasExtrasExcedentes.Enabled = False
      txtMinsHE_Multiplos.Enabled = False

      chkHrExAntesHET.Enabled = False
      chkHrExDespuesHST.Enabled = False

      chkHrExComidaNoReg.Enabled = False
      chkHrExDiasDeDescanso.Enabled = False
      chkHrExDiasInhabiles.Enabled = False

    End If
  End Sub
  ''' <summary>
  ''' Each ShowStatusMessage handler overwrites the single status label with fixed help text. The
  ''' text stays until another handler replaces it, and nothing here clears the label. The numbers
  ''' in the names carry no order.
  ''' </summary>
  Private Sub ShowStatusMessage01(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text ties each meal time to the tolerance window of the other meal punch. The
    ' entry-to-eat time starts the window for the exit-to-eat punch, and the exit-to-eat time
    ' starts the window for the return punch.
    tsslMensaje.Text = "Los minutos correspondientes a la hora de entrada a comer marcan el inicio del periodo de tolerancia para marcar la Salida a Comer, y los de la hora de salida a comer marcan el inicio del periodo de tolerancia para marcar la Entrada de la Comida."
  End Sub
  ''' <summary>
  ''' Each message handler takes the standard sender and EventArgs pair, so it can be attached to
  ''' any event with an EventHandler signature. Which control shows which text depends only on where
  ''' the handler is attached.
  ''' </summary>
  Private Sub ShowStatusMessage02(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The rule stated is that a meal period is valid only if it both starts and ends inside the
    ' work range.
    tsslMensaje.Text = "La Hora de Comida tiene que empezar y terminar dentro del Rango Laboral para que se considere como una Hora de Comida Válida."
  End Sub
  Private Sub ShowStatusMessage03(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The wording says greater than, so a day whose worked hours only equal the position's
    ' configured hours would not count as complete by this text.
    tsslMensaje.Text = "Se considerará un día como completo si las horas laboradas son mayores a las que se establecen en la configuración del puesto activo."
  End Sub
  Private Sub ShowStatusMessage04(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text covers a person who leaves before the set time without being late, with the
    ' lateness box being forced to compensate.
    tsslMensaje.Text = "Si la persona sale antes de la hora marcada en el mensajero aun sin ser retardo, se esta forzando que el lector de enter en el box retardo para compensar"
  End Sub
  Private Sub ShowStatusMessage05(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The texts of 05 and 08 are the same sentence with Turno Sencillo and Turno Doble swapped, so
    ' a change to one wording usually belongs in the other too.
    tsslMensaje.Text = "Se considerará Verdadero cuando los Rangos que se determinaron para el Turno Sencillo se encuentren completamente laborados."
  End Sub
  Private Sub ShowStatusMessage06(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Text 06 gives the hours for the single shift alone, and text 09 gives the time for the
    ' single and double shift together.
    tsslMensaje.Text = "La Cantidad de HR que considera el sistema para la Jornada del Turno Sencillo"
  End Sub
  Private Sub ShowStatusMessage07(ByVal sender As Object, ByVal e As System.EventArgs)
    ' A day counts as a rest day when the whole day has no punches, or when the policy says so for
    ' most of it.
    tsslMensaje.Text = "Se considerarán dias de descanso si todo el dia fue no checado o el politico lo indica en la mayoria"
  End Sub
  Private Sub ShowStatusMessage08(ByVal sender As Object, ByVal e As System.EventArgs)
    tsslMensaje.Text = "Se considerarán Verdaderos cuando los Rangos que se determinaron para el Turno Doble se encuentren completamente laborados."
  End Sub
  Private Sub ShowStatusMessage09(ByVal sender As Object, ByVal e As System.EventArgs)
    tsslMensaje.Text = "Cantidad de Tiempo a considerar para el Turno Sencillo + Turno Doble"
  End Sub
  Private Sub ShowStatusMessage10(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This is the amount deducted when the employee does not punch the exit to eat.
    tsslMensaje.Text = "La Cantidad de Tiempo que se descontará cuando el colaborador no marque salida a comer"
  End Sub
  Private Sub ShowStatusMessage11(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The double-shift entry schedule applies only when the first entry falls inside the normal
    ' shift range. A later first entry keeps the time actually punched, and the text names
    ' security posts as the intended use.
    tsslMensaje.Text = "Si el turno es Doble se aplicará el Horario de la Entrada Doble solo si marca su primera Entrada del día dentro del rango del Turno Normal. En caso de que la primera entrada sea posterior, se aplicará el mismo horario de la entrada que marcó. Esta Condición esta creada para aplicar en Puestos de Vigilancia."
  End Sub
  Private Sub ShowStatusMessage12(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text warns that a double shift tied to a non-working day or Sunday can run up to the
    ' next Sunday. Special days can then exceed seven and fill the weekly worked-shifts table.
    tsslMensaje.Text = "Si se considera Turno Doble a Dia Inhábil o Domingo (DTDD) entonces el turno que se determina empieza en el Domingo y termina a más tardar el siguiente Domingo dependiendo de donde se encuentre el día Inhábil o DTDD, Ésto puede ocasionar que los días especiales sean mayores a 7; por lo tanto la tabla de Cantidad de Turnos Trabajados por la Semana se va a saturar cuando se acumulen los TTs. Éste efecto queda a responsabilidad de la Empresa en los ajustes de criterios con los que se desea trabajar."
  End Sub
  Private Sub ShowStatusMessage13(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text's own example: overtime that starts 33 minutes after the range's exit leaves 60 -
    ' 33 = 27 minutes to close the first hour. Each later hour is a full 60 minutes.
    tsslMensaje.Text = "Ésta opción considera el minuto(s) en el que inicia la hora extra, es decir, si la Hora Extra inicia 33 minutos posteriores a la hora de salida del rango, la primera hora extra inicia a partir de los 33 minutos, en consecuencia, la primera hora extra solo llegaría a merecerse 27 minutos (definido por la empresa) para que sea 1 hora completa, las horas extras consecuentes serían de 60 minutos cada una. Ésto funciona de igual manera para las Horas Extras en Turno simple o Compacto. Para darle una respuesta a la persona que lo solicite ver el minuto de la Próxima Hora definido por la Empresa. ésto se aplica a la fecha en la que SE COMPLETA LA HORAS EXTRAS y se aplica a Todas Las Horas Extras."
  End Sub
  Private Sub ShowStatusMessage14(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text describes the HET option, which rewrites incidences to compute overtime when the
    ' clock omits the extra entry.
    tsslMensaje.Text = "Ante-Hora de Entrada a Trabajar Extra, es decir, antes del calculo de las Horas Extras del turno Sencillo y / o doble ; el colaborador tiene que marcar Entrada laboral cuando el colaborador hizo Horas Extras en el turno y el checador omite marcar entrada extra, El colaborador se presenta a un artificio que modifica las incidencias para calcular las horas extras que realizó. Es Muy astuto, inteligente y eficiente pero muy delicado en la aplicación de HET, maneja horario de Entrada Extra."
  End Sub
  Private Sub ShowStatusMessage15(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The second overtime hour of the single shift is the minutes worked after the single shift's
    ' exit and before the double entry.
    tsslMensaje.Text = "La segunda Hora Extra considerada para el turno Sencillo, se refiere a la cantidad de minutos en los que trabaja después de la Hora de Salida del Turno Sencillo y antes de la Hora de Entrada Doble."
  End Sub
  Private Sub ShowStatusMessage16(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This text applies only with a flexible schedule. It says overtime after the single shift's
    ' exit is added to the next two overtime hours.
    tsslMensaje.Text = "Las horas extras posteriores a la Hora de Salida del Turno Sencillo y al considerar las Horas Extras Activo, se sumarán a las siguientes 2 Horas Extras, en caso de que las horas Extras no necesariamente sean posteriores a la Hora de Salida del Turno Sencillo se aplicará lo establecido en este rubro. Únicamente aplica con Horario Flexible."
  End Sub
  Private Sub ShowStatusMessage17(ByVal sender As Object, ByVal e As System.EventArgs)
    ' A second entry after a double shift's exit is counted as an absence, because its date does
    ' not match the date of the exit.
    tsslMensaje.Text = "Si el Colaborador marca una segunda Entrada posterior a la Hora Salida de un Turno Doble, entonces el Horario de la siguiente Entrada lo considera como un Ausentismo, quiere decir que la fecha de la 'Entrada' no es acorde a la fecha en la que debe marcar la 'Salida', es probable que existan Horas Extras."
  End Sub
  Private Sub ShowStatusMessage18(ByVal sender As Object, ByVal e As System.EventArgs)
    ' With this criterion on, when two later entries exist, the second is taken as an absence.
    tsslMensaje.Text = "Cuando este criterio se activa el programa revisa que el vector este saliendo o que va de salida en el caso de que existan dos entradas posteriores, la segunda la considera como ausentismo"
  End Sub
  Private Sub ShowStatusMessage19(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The meal period is lengthened or shortened from the actual meal punches before the DES/RE
    ' calculation.
    tsslMensaje.Text = "Durante la Revisión del TIPOS, antes de calcular los DES/RE; determina la Ampliación ó Reducción del Lapso de Comida; dependiendo de cuándo sale o cuándo entra a Comer."
  End Sub
  Private Sub ShowStatusMessage20(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text's own figures are a 59-minute total, with two hours paid within the first four
    ' overtime hours and the other two moved to the surplus. ShowStatusMessage21 is the matching
    ' text for hours that are not to be paid.
    tsslMensaje.Text = "Se harán valer las Horas Extras sobre las que se deban pagar, es decir: Si por algún motivo las HE suma 59 min, entonces las HE que se pagarán serán las 2 Horas a las 4 primeras HE y las dos horas restantes se mueven al Excedente."
  End Sub
  Private Sub ShowStatusMessage21(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Here the text's example is a 6-minute total, which goes to the surplus column.
    tsslMensaje.Text = "Se harán valer las Horas Extras sobre las que no se deban pagar, es decir: Si por algún motivo las HE suma 6 min, entonces se envian a la columna de excedente"
  End Sub
  Private Sub ShowStatusMessage22(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Messages 22 to 28 and 30 carry nearly the same meal-time paragraph, with a 4-minute
    ' tolerance. By that paragraph, a meal that runs 7 minutes over has minutes 5 to 7, three
    ' minutes, counted as lateness. The opening and closing sentences are what tell these criteria
    ' apart.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que salen de la última Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 min. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Se considera siempre a pagar 4 Horas Extras"
  End Sub
  Private Sub ShowStatusMessage23(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This shares 22's closing sentence about always paying four overtime hours. It starts
    ' counting at the first entry instead of at the exit from the last entry.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que entra la 1ra Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Se considera siempre a pagar 4 Horas Extras"
  End Sub
  Private Sub ShowStatusMessage24(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This opens like 22, but its closing limits the double shift to four hours and ignores later
    ' exits.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que sale de la última Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Sólo calcula 4 horas Extras en turno doble y el resto de excedente, en éste criterio, no considera Salidas Posteriores"
  End Sub
  Private Sub ShowStatusMessage25(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This combines 23's opening, starting at the first entry, with 24's closing sentence.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que entra la 1ra Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Sólo calcula 4 horas Extras en turno doble y el resto de excedente, en éste criterio, no considera Salidas Posteriores"
  End Sub
  Private Sub ShowStatusMessage26(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Counting starts at the first overtime hour; the closing sentence is the same as in 24 and
    ' 25.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que entra la primera Hora Extra, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Sólo calcula 4 horas Extras en turno doble y el resto de excedente, en éste criterio, no considera Salidas Posteriores"
  End Sub
  Private Sub ShowStatusMessage27(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Counting starts from the exit of the first HEW, and no closing sentence on the four-hour
    ' limit follows the meal paragraph.
    tsslMensaje.Text = "Las Horas Extras se empiezan a contar a partir de la Salida de la primera HEW, independiente si es posterior a la Hora Salida Inicial de Doble a la Primera Entrada de la Segunda Checada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.)"
  End Sub
  Private Sub ShowStatusMessage28(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This opens like 22, then adds that the exit time follows any later double exit, however many
    ' there are.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que sale de la última Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Ésta sale a la misma hora de cualquier Salida Doble Posterior al Normal, Esto es independientemente de si sean 1 o mas SD, se considera hora a que se queda en doble turno, tomando en cuenta la primera entrada normal o extra. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.)"
  End Sub
  Private Sub ShowStatusMessage29(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This text has no meal paragraph. By its rule, a first double entry at minute 20 leaves the
    ' first overtime hour only 40 minutes to close, and later hours are full 60-minute hours.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que entra la 1ra hora extra, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Ésta se considera a la misma hora de la primera entrada sibremente de la Salida y a partir de ésta checada son paralelas las Horas Extras tomandolas a todas como una sóla. El primer Salto de los minutos extras es a partir del Minuto que entró la 1ra Entrada Doble, si es posterior, la primera Hora Extra se limita a los minutos potenciales restantes para cerrarse la primera hora extra, las demás se consideran Cerradas (de 60 minutos) Se considera siempre a pagar 4 Horas Extras, el resto de excedente, en éste criterio, no considera Salidas Posteriores"
  End Sub
  Private Sub ShowStatusMessage30(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This opens like 24, but its closing allows up to four hours with the rest as surplus and
    ' drops the clause on later exits.
    tsslMensaje.Text = "Las Horas Extras empiezan el minuto que sale de la última Entrada, ya sea antes (HEA) de la 1ra Entrada o después (HEE) de la 2da Entrada. Si el Turno es Doble se pagarán Las 4 primeras y de excedente. En el horario de comida se conserva el criterio que maneja la Empresa, es decir : Si la persona toma menos tiempo a comer de lo estipulado, 'Regresa antes' y se mueve máximo tolerancia que tiene, esto causa q obtenga más horas, pero; Si razona, Toma más tiempo para comer (llega tarde) y lo regresan al horario de comida. Quiere decir que en ambos casos le descuentan el tiempo q la persona toma (que puede ser con máximo 4 mins. de tolerancia) y que en caso de q sea mayor a 4 minutos, lo consideran como Retardo, cada minuto después de los cuatro mins. q la persona, toma para comer. (El tiempo de Tolerancia es dado por la Empresa.) Sólo considera hasta 4 Horas Extras en turno doble y el resto de excedente"
  End Sub
  Private Sub ShowStatusMessage31(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Counting starts one minute after the exit punch. The text adds that leaving to eat after 12
    ' can only be lateness or a move.
    tsslMensaje.Text = "Las Horas Extras empiezan a contar un minuto después de márcar que salió. Considera únicamente hasta 4 Horas Extras en turno doble y el resto de excedente (Se cuentan y se revisan las 4 primeras dentro de la HEW, por lo tanto, en la HEW el criterio puede ser el mismo y las restantes dentro del turno doble: no puede ser mas de lo que debe. En horarios de comida lo realiza de una manera distinta, porque si la persona sale a comer después de las 12 sólo puede ser retardo (ó movido)"
  End Sub
  Private Sub ShowStatusMessage32(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Overtime opens and closes at the minute of leaving the double shift, and minutes are paid
    ' only once an hour opens.
    tsslMensaje.Text = "Las Horas Extras empiezan/ Cierran el minuto que sale del turno doble. Considera hasta 4 Horas Extras en turno doble y el resto de excedente (Se cuentan y se revisan las 4 primeras dentro de la HEW, por lo tanto, en la HEW el criterio puede ser el mismo y las restantes dentro del turno doble: no puede ser mas de lo que debe. En horarios de comida lo realiza de una manera distinta (critico en el distrital), es decir: Los minutos extras se señalan completados, los que pagará cuando abra una hora para pagar."
  End Sub
  Private Sub ShowStatusMessage33(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Texts 33 and 35 share most of their wording. Here later exits appear later and close at most
    ' four overtime hours, while 35 lets them jump to the next overtime hour.
    tsslMensaje.Text = "Las Horas Extras empiezan(No determinaron hasta qué minuto) a contar a partir de la salida doble siempre y cuando no sobreponga una posterior a una Primera Salida, en caso de que existan minutos de más después de una Primera Salida, el programa da la opción de que salidas posteriores 'aparezcan más tarde' y 'cierran' máximo 4 HEs; los minutos adicionales para completar la primera hora extra(PHE) de la segunda salida posterior se sumarán a los situados por la primera PHE. en caso de que salgan mas minutos después de la segunda HEW, el primer salto de minutos extras lo da de la misma manera que con la primer HEW, es decir: No se puede; más cota para las HE, por lo tanto; se inicia el conteo apartir del minuto que tomaron las primeras 4 Horas Extras. Considera hasta 4 Horas Extras en turno doble y el resto de excedente; (en su caso que sea necesario ver en las tolerancias.)"
  End Sub
  Private Sub ShowStatusMessage34(ByVal sender As Object, ByVal e As System.EventArgs)
    ' By the text's own figures the surplus is three overtime hours with one minute left over. The
    ' criterion is described by comparison with MARÍTIMO.
    tsslMensaje.Text = "Las Horas Extras empiezan/ Cierran el minuto que sale del turno doble. Es un criterio Parecido al Marítimo, difiere en los minutos que cuentan en las segundas Horas Extras en turno doble: NO SE PUEDE; más cota para las HE, por lo tanto; se inicia el conteo apartir del minuto que tomaron las primeras 4 Horas Extras. Considera hasta 4 HE en turno doble y el resto de excedente; (que en su caso son 3 Horas Extras, por lo tanto; el sobrante es un minuto)."
  End Sub
  Private Sub ShowStatusMessage35(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The text's own figures here are two overtime hours with one minute left over, against three
    ' in 34.
    tsslMensaje.Text = "Las Horas Extras empiezan(No determinaron hasta qué minuto) a contar a partir de la salida doble siempre y cuando no sobreponga una posterior a una Primera Salida, en caso de que existan minutos de más después de una Primera Salida, el programa da la opción de que salidas posteriores 'saltan a la siguiente hora extra',los minutos adicionales para completar la primera hora extra(PHE) de la segunda salida posterior se sumarán a los situados por la primera PHE. en caso de que salgan mas minutos después de la segunda HEW, el primer salto de minutos extras lo da de la misma manera que con la primer HEW, es decir: No se puede; más cota para las HE, por lo tanto; se inicia el conteo apartir del minuto que tomaron las primeras 4 Horas Extras. Sólo considera hasta 4 HE en turno doble y el resto de excedente; (que en su caso son 2 Horas Extras, por lo tanto; el sobrante es un minuto)."
  End Sub
  Private Sub ShowStatusMessage36(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This is also described against MARÍTIMO. The difference is that meal times follow the
    ' overtime rule, closing the PHC as the PHE is closed.
    tsslMensaje.Text = "En este criterio las Horas Extras se empiezanan a contar apartir del minuto que la persona salió del turno doble sin importar cuándo entró a éste. Es un criterio Parecido al Marítimo, con la salvedad de que en los horarios de comida utiliza el mismo criterio que para las Horas Extras, cerrando la PHC al Igual que la PHE."
  End Sub
  Private Sub ShowStatusMessage37(ByVal sender As Object, ByVal e As System.EventArgs)
    ' This text defines MARÍTIMO, and 34 and 36 describe their criteria relative to it, so
    ' rewording this one can leave those two pointing at a description that no longer matches.
    tsslMensaje.Text = "En MARÍTIMO las horas Extras empiezan a contar apartir del minuto que la persona salió del turno doble sin importar cuándo entró a éste. Es un criterio muy laxo, ya que siempre trabaja Conte y JC, Ej: Se cuentan las horas extras para aquellos colaboradores con un turno de 06 a 14 hrs que son considerados como Conte y conserjes, a pesar de que la entrada puede estar considerada como retardo. Al final del día, en el Distrital, los minutos extras se otorgan lo mismo para los que pagarán Horas Extras que para los que no. Ésto aplica para cuando se debe pagar, y también para lo que no se debe pagar, funciona Íntegramente siempre que la persona salga. Es el mas competo en Horarios de Comida."
  End Sub
  ''' <summary>
  ''' The caption states the rule currently chosen. It is only accurate after this has run for the
  ''' present state; until the first call the control shows its design-time text.
  ''' </summary>
  Private Sub UpdateFaltaSinSalidaCheckText(ByVal sender As Object, ByVal e As System.EventArgs)
    ' The single-line If with Else rewrites the caption in both states, so as long as this runs on
    ' each change the wording cannot go stale.
    If chkFaltaSiNoHaySalida.Checked Then chkFaltaSiNoHaySalida.Text = "Si NO existe Salida, entonces: Es Falta e Incumplimiento" Else chkFaltaSiNoHaySalida.Text = "Si NO existe Salida, entonces: Es Retardo, Salida Regular"
  End Sub
  ''' <summary>
  ''' The checkbox caption and the explanatory label change together, so the label never describes
  ''' the opposite choice. Both label texts refer to the 'Salida Sin Registro...' option, so they
  ''' have to be read alongside chkFaltaSiNoHaySalida.
  ''' </summary>
  Private Sub UpdateFaltaNoChecaDiaLabels(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Checked is read when the handler runs, so attached to CheckedChanged it sees the new state.
    If chkFaltaSiNoChecaUnaVezAlDia.Checked Then
      ' The caption and the label are assigned on one line joined by a colon. Each branch's label
      ' names the outcome for a day with only an entry and for a day with only an exit.
      chkFaltaSiNoChecaUnaVezAlDia.Text = "Si NO Checa (Entrada ó Salida) más de 1 vez al día, entonces: Es Falta e Incumplimiento" : Me.LblFaltaSiNoChecaUnaVezAlDia.Text = "Cuando el Reloj SÓLO registra La Entrada, marcará RETARDO ó Salida Regular de acuerdo a la Opcion 'Salida Sin Registro...' (al inicio de esta área de selección), cuando sólo se registre la Salida y No Exista Entrada, entonces marcará RETARDO. ÉSTE CRITERIO ESTÁ CREADO PARA APLICAR Ó NO; INCUMPLIMIENTO 'A MÁS DE',  PARA LOS RELOJES DE HUELLA DIGITAL, AUN CUANDO SÓLO EXISTA UN REGISTRO, CONSIDERANDOLO FALTA SI SOLO EXISTE UN REGISTRO EL DÍA EN TURNO."
    Else
      ' In this branch the label refers to FALTA where the other branch refers to RETARDO, and its
      ' last clause treats more than one record as a complete record.
      chkFaltaSiNoChecaUnaVezAlDia.Text = "Si NO Checa (Entrada ó Salida) más de 1 vez al día, entonces: Es RETARDO de (Entrada ó Salida) " : Me.LblFaltaSiNoChecaUnaVezAlDia.Text = "Cuando el Reloj SÓLO registra La Entrada, marcará FALTA ó Salida Regular de acuerdo a la Opcion 'Salida Sin Registro...' (al inicio de esta área de selección), cuando sólo se registre la Salida y No Exista Entrada, entonces marcará FALTA.  ÉSTE CRITERIO ESTÁ CREADO PARA APLICAR Ó NO; INCUMPLIMIENTO 'A MÁS DE',  PARA LOS RELOJES DE HUELLA DIGITAL, AUN CUANDO SÓLO EXISTA UN REGISTRO, CONSIDERANDOLO REGISTRO COMPLETO SI HAY MAS DE UN REGISTRO EL DIA EN TURNO."
    End If
  End Sub

  ''' <summary>
  ''' The body is empty, so an event attached here has no effect. The method can only be removed
  ''' once nothing refers to it, since a reference to a missing method does not compile.
  ''' </summary>
  Private Sub HandleNoOperation(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  ''' <summary>
  ''' The help page file name and the window title are passed as literals. Renaming the page means
  ''' changing this string.
  ''' </summary>
  Private Sub OpenTempoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
    ' A new RutasTempoAyuda instance is made on each call, so nothing is kept between help
    ' requests.
    Dim para As New RutasTempoAyuda
    ' The first argument is the page file name and the second is the title.
    para.ruta_tempoayuda("XblCriteriosHorasExtras.htm", "Criterios de Horas Extras Incrementados")
  End Sub
  ''' <summary>
  ''' Close raises FormClosing first, so a handler there can still cancel the close.
  ''' </summary>
  Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' If the form was shown with ShowDialog, Close only hides it and the caller must dispose it. A
    ' form shown with Show is disposed on close.
    Me.Close()
  End Sub
  ''' <summary>
  ''' This takes MouseEventArgs, so it fits only events with a MouseEventHandler signature; the
  ''' restoring handler below takes EventArgs. Keep the two attached as a pair, or the open-door
  ''' image will stay.
  ''' </summary>
  Private Sub ShowDoorOpenIcon(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    ' The image changes only on this mouse event, and it returns to the closed door only when
    ' ShowDoorIcon runs.
    tsbSalir.Image = My.Resources.door_open
  End Sub
  Private Sub ShowDoorIcon(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Any event with an EventHandler signature can restore the closed-door image.
    tsbSalir.Image = My.Resources.door
  End Sub

  ''' <summary>
  ''' Turns the advertising banner setting on and saves it. Nothing in this form turns it off again.
  ''' </summary>
  Private Sub AcceptAdvertisingSetting(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' MsgBox is inside the Try as well, so a failure while showing the confirmation would also
    ' reach the error form.
    Try
      ' This assignment compiles only because Publicidad is a user-scoped setting, since
      ' application-scoped settings are read-only in My.Settings. The new value applies in memory
      ' at once, before Save runs.
      My.Settings.Publicidad = True
      ' Save writes user-scoped settings to the per-user configuration file. If it throws, the
      ' in-memory value stays True for the rest of this run and the confirmation below is skipped.
      My.Settings.Save()
      ' This runs only after Save has returned, so it confirms the stored state and not just the
      ' assignment. The caption is the form's own title.
      MsgBox("La PUBLICIDAD de este sistema ahora SÍ aparecerá cada que e ejecute.", MsgBoxStyle.Information, Me.Text)
    Catch ex As Exception
      ' Any failure from the assignment or from Save ends up here. The exception object goes to
      ' the shared error form together with a message that includes its details.
      modFunciones.LanzarFormaDeExcepciones(ex, "Error al actualizar My.Settings: " & ex.ToString)
    End Try
  End Sub
  ''' <summary>
  ''' The hours and minutes spinners and both day checkboxes follow chkAplicarTurnoDoble. Disabling
  ''' them keeps their values.
  ''' </summary>
  Private Sub SetDoubleShiftControlsEnabled(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Checked is read at call time. The hours and minutes spinners switch on one line, so they
    ' never differ from each other.
    If chkAplicarTurnoDoble.Checked Then
      nupHorasTD.Enabled = True : nupMinutosTD.Enabled = True
      chkTDenDDDT.Enabled = True : chkTDenDINH.Enabled = True
    Else
      ' A disabled NumericUpDown keeps its Value. A double-shift time of 8 hours 30 minutes, for
      ' example, is still there when the box is checked again.
      nupHorasTD.Enabled = False : nupMinutosTD.Enabled = False
      chkTDenDDDT.Enabled = False : chkTDenDINH.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' As with the absence caption, this text is the only visible sign of which lateness rule is
  ''' chosen.
  ''' </summary>
  Private Sub UpdateLateArrivalCheckText(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Like the other caption updaters, this rewrites the caption in both states. Until it first
    ' runs, the control shows its design-time text.
    If chkRetardoSAT.Checked Then chkRetardoSAT.Text = "Retardos Si Checa y No Tiene Salida" Else chkRetardoSAT.Text = "Retardos Sin Normas"
  End Sub
  ''' <summary>
  ''' This works the other way from the other toggles: turning on an open meal period disables the
  ''' minutes fields. They are disabled but not cleared, so their values remain. Assigning from Not
  ''' Checked covers both states without an If.
  ''' </summary>
  Private Sub SetMealTimeFieldsEnabled(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Both fields read the same property, so they always end up in the same state. Checking
    ' chkAplicarComidaAbierta gives both of them Enabled False.
    txtMinsPosterioresHoraComidaEntrada.Enabled = Not chkAplicarComidaAbierta.Checked
    ' Adding another meal-time field means adding one more line of the same form, with no Else
    ' branch to keep in step.
    txtMinsPosterioresHoraComidaSalida.Enabled = Not chkAplicarComidaAbierta.Checked
  End Sub
End Class
End Namespace
