Namespace TalviVan

''' <summary>
''' ConfiguraDgv is the only routine here and it reads no field of this module. Everything it uses
''' comes from its three parameters, from ini_Ad for the two system names, and from
''' ResourceStringLoaderSix.DecodeString for most keys and column names. A call therefore changes
''' only the grid passed to it, and calls on different grids do not affect each other.
''' </summary>
Module modConfiguracion

    ''' <summary>
    ''' Applies one named column layout to pDgv. pSistema picks one of the two system names held by
    ''' ini_Ad, and pTipoConfig picks the layout within that system. Columns are looked up by name,
    ''' so pDgv must already hold the columns the chosen layout names before this is called. Widths
    ''' computed from pDgv.Width use the width at the moment of the call and are not recomputed when
    ''' the grid is resized later. Call it after the form has sized the grid, and again after a
    ''' resize if the split should follow. Any exception goes to LanzarFormaDeExcepciones and the
    ''' sub then returns normally, so the caller cannot tell a failed layout from a finished one.
    ''' </summary>
    Public Sub ConfiguraDgv(pSistema As String, pDgv As DataGridView, Optional pTipoConfig As String = "")

        ' Everything, the final refresh included, sits in one Try. If a step fails part way, the
        ' column changes made before it stay in place, nothing is undone, and the grid is not
        ' refreshed.
        Try

            ' pSistema is compared with =, so the match follows the file's Option Compare setting.
            ' A value equal to neither system name changes no columns and goes straight to the
            ' refresh.
            If pSistema = ini_Ad.NombreDelSistemaChecador Then

                ' vUltimaColumna is captured once, before the Select, and serves as the last index for the
                ' hide-all loops. With no columns it is -1 and those loops run zero times. No
                ' branch adds or removes columns, so it stays equal to ColumnCount - 1 throughout.
                Dim vUltimaColumna As Integer = pDgv.ColumnCount - 1

                ' The key is upper-cased with String.ToUpper, which uses the current culture, and
                ' is compared with each Case label in turn. Labels are evaluated top to bottom
                ' only as they are reached. Every ResourceStringLoaderSix.DecodeString label ahead
                ' of the matching one therefore runs on each call. If two labels yield the same
                ' text, only the first of those branches is ever taken. A pTipoConfig passed as
                ' Nothing throws here and lands in the handler; the Optional default only applies
                ' when the argument is left out.
                Select Case pTipoConfig.ToUpper
                    ' A key such as "abierto" or "Abierto" becomes ABIERTO after ToUpper and is
                    ' handled here. Nine columns end up visible: eight take fixed widths, and
                    ' HorasTrabajadas is sized from what those eight leave of pDgv.Width. Every
                    ' other column stays hidden after the loop just below.
                    Case "ABIERTO"

                        ' Hiding every column first makes the result independent of what binding
                        ' or an earlier call left visible. Only the columns switched on below will
                        ' show, so the Visible = True lines must come after this loop.
                        For i = 0 To vUltimaColumna
                            ' The loop goes by position in Columns, while the lines after it go by
                            ' name. A column that exists in the grid but is not named below
                            ' therefore ends this branch hidden, even when the data source created
                            ' it and it was visible before the call.
                            pDgv.Columns(i).Visible = False
                        Next

                        ' This branch sets no DisplayIndex, so Color appears first only if it
                        ' already comes first in the grid's display order. Each Visible line is
                        ' followed by the Width for the same name, and neither depends on the
                        ' other.
                        pDgv.Columns("Color").Visible = True
                        pDgv.Columns("Color").Width = 30
                        ' The REGISTRO_MANTA layout also names IdEmpleado and gives it 96 pixels.
                        ' The width on screen is whatever the last layout applied to this grid
                        ' assigned, so switching layouts on one grid changes this column's width
                        ' back and forth.
                        pDgv.Columns("IdEmpleado").Visible = True
                        pDgv.Columns("IdEmpleado").Width = 60

                        ' At 250 pixels Ausencia is the widest fixed column in this layout,
                        ' roughly a third of the 770 pixels the eight fixed columns take together.
                        pDgv.Columns("Ausencia").Visible = True
                        pDgv.Columns("Ausencia").Width = 250

                        ' The HorasTrabajadas formula reads each of these fixed widths back.
                        ' Raising FechaEntrada from 50 to 60, for example, takes the same 10
                        ' pixels away from HorasTrabajadas on any grid width.
                        pDgv.Columns("FechaEntrada").Visible = True
                        pDgv.Columns("FechaEntrada").Width = 50

                        ' Entrada and Salida both get 100 pixels, so together they account for 200
                        ' of the 770 fixed pixels subtracted below.
                        pDgv.Columns("Entrada").Visible = True
                        pDgv.Columns("Entrada").Width = 100

                        pDgv.Columns("Salida").Visible = True
                        pDgv.Columns("Salida").Width = 100

                        ' TmemodIni and TmemodSal get different widths, 70 and 110, and the
                        ' remainder formula subtracts both.
                        pDgv.Columns("TmemodIni").Visible = True
                        pDgv.Columns("TmemodIni").Width = 70

                        pDgv.Columns("TmemodSal").Visible = True
                        pDgv.Columns("TmemodSal").Width = 110

                        ' HorasTrabajadas only gets a positive width when pDgv.Width is more than
                        ' 770. At exactly 770 the formula gives 0, and on a 1200-pixel grid it
                        ' gives 430.
                        pDgv.Columns("HorasTrabajadas").Visible = True
                        ' HorasTrabajadas takes what is left of pDgv.Width after the eight fixed
                        ' widths: 30 + 60 + 250 + 50 + 100 + 100 + 70 + 110 = 770. On a 1000-pixel
                        ' grid it gets 230. The widths are read back from the columns just
                        ' assigned above, so a fixed width must be set before this line to be
                        ' counted. Row header and borders are not subtracted, so the visible
                        ' columns add up to the control's outer Width.
                        pDgv.Columns("HorasTrabajadas").Width = (pDgv.Width - pDgv.Columns("Color").Width - pDgv.Columns("IdEmpleado").Width - pDgv.Columns("Ausencia").Width - pDgv.Columns("FechaEntrada").Width - pDgv.Columns("Entrada").Width - pDgv.Columns("Salida").Width - pDgv.Columns("TmemodIni").Width - pDgv.Columns("TmemodSal").Width)

                    ' RETRASOS shows three columns, w, Empleado and Fecha, and Fecha takes
                    ' whatever the first two leave of the grid's outer width.
                    Case "RETRASOS"

                        ' The loop runs from 0 to vUltimaColumna. On a grid with no columns it
                        ' does nothing, and the first name lookup after it throws into the handler
                        ' before any refresh.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The name w is used exactly as written, and the grid must hold a column
                        ' with that Name for this line to succeed. Its 21 pixels are the smallest
                        ' width in this branch and are subtracted below.
                        pDgv.Columns("w").Visible = True
                        pDgv.Columns("w").Width = 21

                        ' Empleado's 70 pixels are read back in the Fecha formula, so any change
                        ' to this number moves Fecha's width by the same amount in the opposite
                        ' direction.
                        pDgv.Columns("Empleado").Visible = True
                        pDgv.Columns("Empleado").Width = 70

                        pDgv.Columns("Fecha").Visible = True
                        ' Both the 21 of w and Empleado's 70 are subtracted. On a 500-pixel grid
                        ' Fecha gets 409, and the three visible columns add up to 500, which is
                        ' Width.
                        pDgv.Columns("Fecha").Width = (pDgv.Width - pDgv.Columns("w").Width - pDgv.Columns("Empleado").Width)

                    ' This layout's key and all its column names come from
                    ' ResourceStringLoaderSix.DecodeString at run time, so they can only be
                    ' checked against the grid by running it. A name that matches no column stops
                    ' the layout at that line and sends the error to the handler.
                    Case ResourceStringLoaderSix.DecodeString(408332789, 1721561248, 2006884055)

                        ' After this loop the four columns switched on below are the only visible
                        ' ones, whatever the previous layout showed.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Visible and Width, which the pairing suggests belong to one column, are
                        ' set through two separate DecodeString calls with different arguments.
                        ' Each line affects whichever column its own call names. A width therefore
                        ' lands on the column just shown only when both calls return the same
                        ' name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1801175407, 1721534276, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1099604646, 1721534300, 2006884067)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(624814105, 1721534388, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(941696657, 1721534348, 2006884067)).Width = 70
                        ' The third pair sets 50 pixels, the smallest fixed width in this branch,
                        ' and that width is among those the remainder line can read.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(264026119, 1721534356, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(776223761, 1721534364, 2006884083)).Width = 50
                        ' This column is made visible before its width is worked out on the next
                        ' line. Its visibility plays no part in the formula, which uses only
                        ' pDgv.Width and the widths it reads by name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1732981618, 1721534444, 2006884075)).Visible = True
                        ' The subtracted widths are read as they stand when this line runs. A
                        ' width assigned later in this branch would not be part of the result.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(622396067, 1721534460, 2006884075)).Width = (pDgv.Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(651563990, 1721534404, 2006884083)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1620883085, 1721534428, 2006884067)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(2138887277, 1721534004, 2006884067)).Width)
                        ' Only the caption changes. The column keeps its Name, so every name-based
                        ' lookup in this module still finds it.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1930512977, 1721533964, 2006884067)).HeaderText = ResourceStringLoaderSix.DecodeString(1506151749, 1721533974, 2006884081)
                        ' DisplayIndex moves the column to the front on screen and shifts the
                        ' others one place right. Its position in Columns, used by index lookups,
                        ' does not change.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(954698622, 1721534062, 2006884067)).DisplayIndex = 0

                    ' ASISTENCIA shows ID, Nombre and Día. The key has no accent, but the third
                    ' column name does, so the grid needs a column named Día, accent included, for
                    ' the lookup below to succeed.
                    Case "ASISTENCIA"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' ID's 51 pixels and Nombre's 230 are subtracted for Día, so both
                        ' assignments have to run before the Día width is computed, as they do
                        ' here.
                        pDgv.Columns("ID").Visible = True
                        pDgv.Columns("ID").Width = 51

                        pDgv.Columns("Nombre").Visible = True
                        pDgv.Columns("Nombre").Width = 230

                        pDgv.Columns("Día").Visible = True
                        ' Día gets the rest after 51 + 230 = 281. A 600-pixel grid gives it 319.
                        pDgv.Columns("Día").Width = (pDgv.Width - pDgv.Columns("ID").Width - pDgv.Columns("Nombre").Width)

                    ' The six fixed widths add up to 80 + 230 + 168 + 50 + 50 + 45 = 623. None
                    ' depends on the grid's width, so a wider grid shows empty background after
                    ' the last column.
                    Case ResourceStringLoaderSix.DecodeString(736541299, 1721561326, 2006884057)

                        ' After this loop exactly the six columns switched on below are visible,
                        ' provided each name given to Visible matches a column in the grid. A name
                        ' that matches none stops the branch at that pair.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1471163040, 1721534106, 2006884087)).Visible = True
                        ' The first two widths, 80 and 230, make up 310 of the 623 pixels this
                        ' layout assigns.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1064527213, 1721534182, 2006884087)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(3892452, 1721534198, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1533855156, 1721534150, 2006884075)).Width = 230
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(757593204, 1721534164, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(635472895, 1721532706, 2006884085)).Width = 168
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1026212466, 1721532712, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(824570640, 1721532718, 2006884093)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1946860947, 1721532730, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(941790052, 1721532678, 2006884087)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1101435714, 1721532688, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1070506060, 1721532698, 2006884081)).Width = 45

                    ' Under a Turkish current culture, ToUpper turns the i of "registro_manta"
                    ' into a dotted capital İ. The key then does not equal REGISTRO_MANTA and this
                    ' branch is skipped. The underscore is part of the key and has to be passed as
                    ' written.
                    Case "REGISTRO_MANTA"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' idEventos gets 22 pixels, the narrowest of the four columns shown. Its
                        ' name begins in lower case and is passed as written.
                        pDgv.Columns("idEventos").Visible = True
                        pDgv.Columns("idEventos").Width = 22

                        ' The IdEmpleado column that ABIERTO sets to 60 gets 96 here, the same as
                        ' DateEventoMinima below.
                        pDgv.Columns("IdEmpleado").Visible = True
                        pDgv.Columns("IdEmpleado").Width = 96

                        ' DateEventoMinima and DateEventoMaxima are handled differently. The first
                        ' has a fixed 96, while the second is sized from the grid's width after
                        ' all three widths before it.
                        pDgv.Columns("DateEventoMinima").Visible = True
                        pDgv.Columns("DateEventoMinima").Width = 96

                        pDgv.Columns("DateEventoMaxima").Visible = True
                        ' DateEventoMaxima takes the rest after 22 + 96 + 96 = 214. A 700-pixel
                        ' grid gives it 486.
                        pDgv.Columns("DateEventoMaxima").Width = (pDgv.Width - pDgv.Columns("idEventos").Width - pDgv.Columns("IdEmpleado").Width - pDgv.Columns("DateEventoMinima").Width)

                    ' Three fixed widths, 50 + 100 + 100 = 250, independent of the grid's width.
                    Case ResourceStringLoaderSix.DecodeString(1433278524, 1721561900, 2006884075)

                        ' Three columns come back after this loop, and nothing later in the branch
                        ' reads pDgv.Width.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The three widths are 50 and then 100 twice. Each is set on the name its
                        ' own DecodeString call returns.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2036286827, 1721532528, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(129446906, 1721532542, 2006884085)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(408361188, 1721532490, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(679359573, 1721532502, 2006884087)).Width = 100
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(695485286, 1721532580, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(248957258, 1721532594, 2006884085)).Width = 100

                    ' WHSE leaves one column visible. The loop below hides the rest first, so the
                    ' grid shows only WareHouse however many columns the data source created.
                    Case "WHSE"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' WareHouse is made visible before it is widened. A grid without a column
                        ' of this name throws here, and the refresh at the end of the sub is
                        ' skipped.
                        pDgv.Columns("WareHouse").Visible = True
                        ' The single visible column gets the full outer Width, with nothing
                        ' subtracted for row header, borders or a vertical scroll bar.
                        pDgv.Columns("WareHouse").Width = pDgv.Width

                    ' CUDE shows two columns at fixed widths. In these lines the 170-pixel
                    ' IdCuentaDeBanco is set before the 55-pixel ClaveContpaq.
                    Case "CUDE"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The two widths add up to 225 pixels. The left-to-right order follows the
                        ' grid's column order, not the order of these lines.
                        pDgv.Columns("IdCuentaDeBanco").Visible = True
                        pDgv.Columns("IdCuentaDeBanco").Width = 170

                        ' ClaveContpaq is the narrower of the pair. Since neither width is derived
                        ' from pDgv.Width, changing the grid's size does not change either.
                        pDgv.Columns("ClaveContpaq").Visible = True
                        pDgv.Columns("ClaveContpaq").Width = 55

                    ' The same 55 and 170 pair as CUDE. Display order still comes from the grid's
                    ' column order, which this branch does not touch.
                    Case ResourceStringLoaderSix.DecodeString(776849128, 1721561972, 2006884085)

                        ' As in CUDE, only two columns are switched back on after this loop, so it
                        ' decides what every other column looks like: hidden.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The 55-pixel width is assigned first here, which is the reverse of the
                        ' order in CUDE's lines. The order of these lines has no effect on the
                        ' screen order.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(877246664, 1721532670, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(626360195, 1721532618, 2006884087)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(909703920, 1721532630, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1304661707, 1721533218, 2006884087)).Width = 170

                    ' Again 55 and 170. The order on screen is left as the grid has it.
                    Case ResourceStringLoaderSix.DecodeString(362118241, 1721561934, 2006884065)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Each Visible and Width line here has its own DecodeString arguments. The
                        ' four calls are evaluated in order, and a failure in any one leaves the
                        ' earlier ones applied.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(14684590, 1721533230, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1435554077, 1721533242, 2006884087)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1470575461, 1721533190, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(165375246, 1721533202, 2006884087)).Width = 170

                    ' REG switches three columns back on at fixed widths. ClaveDelRegistroPatronal
                    ' is the widest at 225.
                    Case "REG"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The three fixed widths add up to 225 + 142 + 100 = 467.
                        pDgv.Columns("ClaveDelRegistroPatronal").Visible = True
                        pDgv.Columns("ClaveDelRegistroPatronal").Width = 225

                        ' INFONACOT's 142 pixels sit between the other two widths. Like them, it
                        ' does not depend on the grid's width.
                        pDgv.Columns("INFONACOT").Visible = True
                        pDgv.Columns("INFONACOT").Width = 142

                        pDgv.Columns("ClaveInmss").Visible = True
                        pDgv.Columns("ClaveInmss").Width = 100

                    ' TRI shows exactly one column, IdRegistrosIST, at a fixed 200 pixels. Unlike
                    ' WHSE, the width does not follow pDgv.Width.
                    Case "TRI"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns("IdRegistrosIST").Visible = True
                        pDgv.Columns("IdRegistrosIST").Width = 200

                    ' BONO shows three columns, and the last one, InformacionMotivo, is sized from
                    ' what the first two leave, less 3 pixels.
                    Case "BONO"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The 45 set here and the 230 on DescripcionBono are both subtracted in
                        ' the InformacionMotivo formula. Both therefore have to be assigned before
                        ' that formula runs, as they are.
                        pDgv.Columns("IdClaveDeBono").Visible = True
                        pDgv.Columns("IdClaveDeBono").Width = 45

                        pDgv.Columns("DescripcionBono").Visible = True
                        pDgv.Columns("DescripcionBono").Width = 230

                        pDgv.Columns("InformacionMotivo").Visible = True
                        ' InformacionMotivo takes the rest after 45 + 230 plus 3 more pixels held
                        ' back, 278 in all. An 800-pixel grid gives it 522.
                        pDgv.Columns("InformacionMotivo").Width = (pDgv.Width - pDgv.Columns("IdClaveDeBono").Width - pDgv.Columns("DescripcionBono").Width - 3)

                    ' The eight fixed widths add up to 45 + 230 + 45 + 200 + 110 + 110 + 90 + 90 =
                    ' 920.
                    Case ResourceStringLoaderSix.DecodeString(1170777325, 1721562012, 2006884075)

                        ' After this loop only the eight columns named below are visible. This is
                        ' one of the wider fixed layouts in the module at 920 pixels.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Eight Visible and Width pairs follow. Only the column named on each
                        ' Width line receives that number.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1349272690, 1721532938, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(256891480, 1721532950, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(675336797, 1721533030, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(776463691, 1721533046, 2006884075)).Width = 230
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(661187055, 1721533052, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(231530185, 1721532994, 2006884093)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(974627614, 1721533008, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(524673420, 1721533022, 2006884085)).Width = 200
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1030974355, 1721533110, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1152000884, 1721533070, 2006884067)).Width = 110
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1217885252, 1721533082, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1618294725, 1721533158, 2006884087)).Width = 110
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1181109607, 1721533166, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2124031478, 1721533174, 2006884083)).Width = 90
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2070058118, 1721533142, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(686466311, 1721535798, 2006884059)).Width = 90

                    ' MONE shows four columns. Two are fixed, IdMoneda and NombreDeMoneda, and the
                    ' other two share what the fixed pair leaves, less 3 pixels.
                    Case "MONE"

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' These 45 and 230 are the same pair BONO uses for its first two columns.
                        ' Here they feed both halves of the split below, so changing either
                        ' changes both halves.
                        pDgv.Columns("IdMoneda").Visible = True
                        pDgv.Columns("IdMoneda").Width = 45

                        pDgv.Columns("NombreDeMoneda").Visible = True
                        pDgv.Columns("NombreDeMoneda").Width = 230

                        pDgv.Columns("SiglasMoneda").Visible = True
                        ' The remainder is split in two with / (a Double) and CInt, which rounds
                        ' halves to the even number. On an 800-pixel grid, 800 - 45 - 230 - 3 =
                        ' 522, giving 261 each. On 801 the remainder is 523, and 261.5 rounds to
                        ' 262. Both columns get 262, so the pair totals 524, one more than the
                        ' remainder. On 803, 262.5 rounds down to 262 and the pair totals one less
                        ' than 525.
                        pDgv.Columns("SiglasMoneda").Width = CInt((pDgv.Width - pDgv.Columns("IdMoneda").Width - pDgv.Columns("NombreDeMoneda").Width - 3) / 2)

                        pDgv.Columns("IdContpaq").Visible = True
                        ' The formula subtracts only IdMoneda and NombreDeMoneda, not
                        ' SiglasMoneda. So this line produces exactly the same value as the line
                        ' above, and the two columns are always equal.
                        pDgv.Columns("IdContpaq").Width = CInt((pDgv.Width - pDgv.Columns("IdMoneda").Width - pDgv.Columns("NombreDeMoneda").Width - 3) / 2)

                    ' The six fixed widths add up to 30 + 70 + 195 + 100 + 195 + 50 = 640.
                    Case ResourceStringLoaderSix.DecodeString(867653406, 1721562050, 2006884075)

                        ' After this loop the six columns named below are the only visible ones.
                        ' Their widths are all fixed numbers.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The first pair sets 30 pixels, the narrowest width in this layout, and
                        ' 195 appears twice further down.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1941309505, 1721535892, 2006884089)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(236187727, 1721535894, 2006884089)).Width = 30
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1953602614, 1721535968, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(643558978, 1721535978, 2006884081)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1816491163, 1721535994, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1461979434, 1721535946, 2006884075)).Width = 195
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1709241743, 1721535954, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(583657314, 1721535962, 2006884083)).Width = 100
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(654357846, 1721535536, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1523032095, 1721535494, 2006884077)).Width = 195
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1545111096, 1721535588, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1250452855, 1721535554, 2006884069)).Width = 50

                    ' Six columns are shown. Two get fixed widths, the third is sized from
                    ' pDgv.Width, and the last three get 210 pixels each after it.
                    Case ResourceStringLoaderSix.DecodeString(41585623, 1721561654, 2006884047)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The 60 and 210 set here are fixed. Whether they are the two widths the
                        ' remainder line reads depends on the names its own DecodeString calls
                        ' return.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(425540012, 1721535566, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1992962915, 1721535578, 2006884087)).Width = 60
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(880099851, 1721535658, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(934943452, 1721535674, 2006884075)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1530084190, 1721535624, 2006884085)).Visible = True
                        ' This remainder subtracts two widths read on this line and 3 more pixels.
                        ' The three 210-pixel widths assigned after it are not included.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(878677481, 1721535638, 2006884085)).Width = (pDgv.Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(540406681, 1721535714, 2006884087)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(731197336, 1721535730, 2006884075)).Width - 3)
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1023506302, 1721535690, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1387012158, 1721536290, 2006884067)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1684881875, 1721536302, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(308937318, 1721536314, 2006884087)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(186944761, 1721536258, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1405868800, 1721536266, 2006884083)).Width = 210

                    ' Seven columns are shown: fixed 60, 210 and 50, a remainder column, then two
                    ' more at 210. The remainder formula reads widths by name whether or not those
                    ' columns are visible.
                    Case ResourceStringLoaderSix.DecodeString(1975318935, 1721561706, 2006884047)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(651020626, 1721536278, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(483031247, 1721536354, 2006884087)).Width = 60
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(143818889, 1721536368, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(919488230, 1721536382, 2006884085)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(595608724, 1721536324, 2006884093)).Visible = True
                        ' The 50-pixel width is set before the remainder line, so if that line
                        ' reads this column, the 50 is already in place.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1510911706, 1721536330, 2006884093)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(835847538, 1721536346, 2006884075)).Visible = True
                        ' This remainder subtracts three widths read on this line and 3 more
                        ' pixels. Widths assigned further down are not included.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2062523385, 1721536426, 2006884075)).Width = (pDgv.Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(747295293, 1721536432, 2006884093)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(140766441, 1721536444, 2006884087)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1441496839, 1721536394, 2006884085)).Width - 3)
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1296920272, 1721536482, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2135917281, 1721536506, 2006884067)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1091665459, 1721536454, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1135219293, 1721536466, 2006884087)).Width = 210

                    ' The five fixed widths add up to 60 + 210 + 50 + 350 + 180 = 850.
                    Case ResourceStringLoaderSix.DecodeString(1446275883, 1721561728, 2006884013)

                        ' Five columns come back after this loop, and their widths do not depend
                        ' on the grid's width.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1609485619, 1721536478, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(605914227, 1721536042, 2006884087)).Width = 60
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1754017413, 1721536056, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(648781587, 1721536006, 2006884085)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(730457433, 1721536012, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1496498726, 1721536018, 2006884093)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(380107328, 1721536098, 2006884075)).Visible = True
                        ' At 350 pixels this is the widest of the five. With the 180 after it,
                        ' these two account for 530 of the 850 pixels.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1452267558, 1721536114, 2006884075)).Width = 350
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1079546812, 1721536074, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(159898795, 1721536162, 2006884067)).Width = 180

                    Case ResourceStringLoaderSix.DecodeString(652777703, 1721561744, 2006884075)

                        ' Only one column is switched back on below, so after this loop every
                        ' other column ends hidden.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(278492075, 1721536176, 2006884085)).Visible = True
                        ' As with WHSE, the one visible column is given the grid's full outer
                        ' Width.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(794302969, 1721536190, 2006884085)).Width = pDgv.Width

                    ' This layout does not hide everything first. Columns not named here keep
                    ' whatever visibility the grid had before the call, from binding or from an
                    ' earlier layout.
                    Case ResourceStringLoaderSix.DecodeString(1553801841, 1721561824, 2006884075)

                        ' Six named columns are hidden. Nothing in this branch sets Visible =
                        ' True, so a later call with this same key never shows them again.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(138994126, 1721536158, 2006884059)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1478187250, 1721536248, 2006884065)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2043026865, 1721536196, 2006884087)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1912118891, 1721534758, 2006884057)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1625807371, 1721534728, 2006884057)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1243749985, 1721534748, 2006884079)).Visible = False
                        ' Widths of 45, 265 and 35 are set by name in this branch, 345 pixels in
                        ' all, with ReadOnly assignments between them on separately named columns.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(34486350, 1721534824, 2006884087)).Width = 45
                        ' ReadOnly is set per column. Cells here cannot be edited, while the other
                        ' columns keep their own ReadOnly setting.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2142258731, 1721534836, 2006884087)).ReadOnly = True
                        ' The 265-pixel width is the largest fixed width in this layout.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(236046622, 1721534784, 2006884087)).Width = 265
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1530786656, 1721534796, 2006884087)).ReadOnly = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(580614292, 1721534802, 2006884093)).Width = 35
                        ' Freezing a column in a DataGridView also freezes every column displayed
                        ' to its left. That whole block stays in place while the rest scrolls
                        ' horizontally.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1825477078, 1721534808, 2006884093)).Frozen = True
                        ' The 1-pixel divider is drawn on this column's right edge, so the edge of
                        ' this column is marked on screen.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1548313630, 1721534814, 2006884093)).DividerWidth = 1
                        ' This is the third ReadOnly assignment here. No layout in this module
                        ' sets ReadOnly back to False, so these columns stay read-only if the same
                        ' grid is later given another layout.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1604258179, 1721534884, 2006884093)).ReadOnly = True

                        ' This loop goes by position and runs after the named widths above. Any
                        ' named column sitting at index 4 or later therefore ends at 70, whatever
                        ' was set for it. Columns 0 to 3 keep the widths given above. With fewer
                        ' than five columns the loop does nothing. NotSortable means a header
                        ' click no longer reorders the rows.
                        For i = 4 To pDgv.ColumnCount - 1
                            ' For a grid of 10 columns the loop covers indexes 4 through 9. Six
                            ' columns get 70 pixels each, 420 in all, whether they are visible or
                            ' hidden.
                            pDgv.Columns(i).Width = 70
                            ' No layout in this module sets SortMode back. On a grid reused with
                            ' another layout, these columns stay unsortable.
                            pDgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                        Next

                    ' Three columns get fixed widths, 50 + 75 + 200 = 325. The last three shown
                    ' keep whatever width they already had.
                    Case ResourceStringLoaderSix.DecodeString(417929023, 1721561814, 2006884045)

                        ' After this loop the six columns named below are the only ones visible.
                        ' Three of them get widths, and three keep theirs.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Each of the first three columns is switched on and sized in pairs of
                        ' lines. The last three lines only switch columns on.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(420821632, 1721534892, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(653585649, 1721534900, 2006884083)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(612261247, 1721534848, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1587146575, 1721534860, 2006884087)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(171825463, 1721534946, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1852980807, 1721534968, 2006884077)).Width = 200
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(906545733, 1721534914, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(492359317, 1721534940, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1017614654, 1721534482, 2006884045)).Visible = True

                    ' Two fixed widths, 125 + 200 = 325.
                    Case ResourceStringLoaderSix.DecodeString(635501135, 1721564436, 2006884037)

                        ' Two columns come back after this loop, with fixed widths.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' 125 and 200 are both fixed, so on any grid the pair takes 325 pixels.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1978236093, 1721534566, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1021518088, 1721534586, 2006884079)).Width = 125
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1574379452, 1721534544, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1020128300, 1721534630, 2006884077)).Width = 200

                    ' Only one column is hidden. Every other column keeps its current visibility
                    ' and width.
                    Case ResourceStringLoaderSix.DecodeString(1402198814, 1721564580, 2006884011)

                        ' Calling this layout on a grid where every column is hidden leaves the
                        ' grid blank. Calling it right after another layout leaves that layout in
                        ' place with this one column removed.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1063047836, 1721534650, 2006884079)).Visible = False

                    ' The three fixed widths add up to 650 + 100 + 40 = 790.
                    Case ResourceStringLoaderSix.DecodeString(411596769, 1721564546, 2006884069)

                        ' Three columns come back after this loop, and one of them also gets a new
                        ' caption.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' At 650 pixels this is the widest fixed width anywhere in this module.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2147176008, 1721534600, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1147208472, 1721534614, 2006884085)).Width = 650
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(223720767, 1721534622, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(854360137, 1721534694, 2006884083)).Width = 100
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1775507385, 1721534662, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1372771366, 1721535270, 2006884059)).Width = 40
                        ' Only the caption changes. The column is still found by its Name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(921980355, 1721535238, 2006884059)).HeaderText = ResourceStringLoaderSix.DecodeString(1031771983, 1721535242, 2006884095)

                    ' No hide-all here, so columns not listed keep their prior visibility. The
                    ' nine widths set add up to 576.
                    Case ResourceStringLoaderSix.DecodeString(330192710, 1721564640, 2006884069)

                        ' Hide lines and width lines are interleaved, each on its own decoded
                        ' name. Their order does not change the result, because no width here is
                        ' computed from another.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(738492897, 1721535344, 2006884061)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(392629019, 1721535312, 2006884059)).Visible = False
                        ' This is the only Visible = True in the branch. A column hidden by an
                        ' earlier layout comes back only if it is this one.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1292774784, 1721535326, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1040451285, 1721535398, 2006884083)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(71598714, 1721535378, 2006884055)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1588005707, 1721535384, 2006884093)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(126362148, 1721535472, 2006884067)).Width = 49
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(889953599, 1721535486, 2006884085)).Width = 58
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1887552483, 1721535452, 2006884069)).Width = 49
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1323962048, 1721535028, 2006884067)).Width = 49
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1560673666, 1721534976, 2006884087)).Width = 58
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(30445752, 1721535000, 2006884067)).Width = 35
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1058330608, 1721535084, 2006884079)).Width = 169
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(790891486, 1721535042, 2006884077)).Width = 39
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1953110540, 1721535054, 2006884087)).Visible = False

                    ' No hide-all here either. Only the listed columns are hidden or resized; the
                    ' rest keep their current state.
                    Case ResourceStringLoaderSix.DecodeString(617338728, 1721564638, 2006884037)

                        ' Fifteen lines hide columns and thirteen set widths, 839 pixels in all.
                        ' None sets Visible = True, so this layout can only take columns away from
                        ' what was already shown.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(875235241, 1721535150, 2006884059)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1709809191, 1721535124, 2006884061)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(602425366, 1721535210, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(665857261, 1721535178, 2006884059)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(431647964, 1721537828, 2006884065)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1008480527, 1721537800, 2006884063)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1329716325, 1721537858, 2006884033)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(802875568, 1721537926, 2006884031)).Visible = False
                        ' The widths here come in pairs, 76 and 72, 75 and 73, 76 and 73, 75 and
                        ' 73. Each pair is set on two separately named columns.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(392742617, 1721538030, 2006884051)).Width = 76
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(598566408, 1721538004, 2006884061)).Width = 72
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1640627703, 1721537548, 2006884035)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2010288288, 1721537614, 2006884025)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1864837745, 1721537716, 2006884061)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(935481197, 1721537688, 2006884063)).Width = 73
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2091285834, 1721537776, 2006884067)).Width = 40
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(339730916, 1721538358, 2006884029)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1355292910, 1721538374, 2006884011)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(116054793, 1721538490, 2006884047)).Width = 76
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2141508423, 1721538530, 2006884051)).Width = 73
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(748042626, 1721538086, 2006884031)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1936701118, 1721538164, 2006884021)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(743322666, 1721538214, 2006884041)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1453372969, 1721538188, 2006884061)).Width = 73
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1759594920, 1721538296, 2006884055)).Width = 51
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(927348837, 1721536800, 2006884051)).Width = 63
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1570274468, 1721536822, 2006884077)).Width = 72
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(306086264, 1721536770, 2006884087)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(464788436, 1721536792, 2006884077)).Visible = False

                    ' Each Width is set before the matching Visible, and the order does not matter
                    ' because a hidden column keeps its Width. MiddleCenter through
                    ' DefaultCellStyle centres the data cells only; the header cell has its own
                    ' style.
                    Case ResourceStringLoaderSix.DecodeString(1136642572, 1721564190, 2006884027)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Eleven widths follow, 747 pixels in all, and eleven columns are switched
                        ' on. Three of them also have their cells centred.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(88131727, 1721536878, 2006884077)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(197470027, 1721536836, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(972297579, 1721536858, 2006884077)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1201901894, 1721536898, 2006884051)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(206774334, 1721537002, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(167996511, 1721536546, 2006884035)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(462603103, 1721536538, 2006884035)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1208499398, 1721536576, 2006884061)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(612972115, 1721536678, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1260402626, 1721536668, 2006884045)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(375678495, 1721536722, 2006884045)).Visible = True
                        ' 55 is the only width in this layout outside the 45, 67, 70 and 75 used
                        ' elsewhere in it.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1402579393, 1721537322, 2006884067)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(840038582, 1721537282, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(558465159, 1721537306, 2006884067)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1356013817, 1721537452, 2006884009)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(774110768, 1721537534, 2006884009)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1470302929, 1721537028, 2006884029)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(794821346, 1721537098, 2006884029)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(984572318, 1721537178, 2006884011)).Width = 75
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1859083626, 1721539882, 2006884011)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(900930693, 1721539950, 2006884031)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(716183709, 1721540018, 2006884031)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(239460891, 1721539976, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1615062230, 1721539998, 2006884077)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1547544069, 1721540084, 2006884077)).Width = 67

                    ' Eight columns at 55 each make 440 pixels.
                    Case ResourceStringLoaderSix.DecodeString(612024240, 1721564238, 2006884043)

                        ' Eight columns come back after this loop, all set to the same width.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Each of the eight Width lines sets 55. Keeping the columns equal means
                        ' any new value has to be written on all eight lines.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(317876939, 1721540056, 2006884063)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1508919710, 1721539644, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1766000699, 1721539682, 2006884061)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(394042427, 1721539656, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(570180020, 1721539764, 2006884055)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1214195170, 1721539808, 2006884055)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1453691950, 1721539782, 2006884061)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(691050498, 1721540396, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1490851822, 1721540372, 2006884051)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(933865994, 1721540476, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(247539844, 1721540514, 2006884061)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(726279951, 1721540488, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(519555482, 1721540592, 2006884051)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2109330513, 1721540568, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1128876738, 1721540100, 2006884055)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2132077450, 1721540208, 2006884055)).Visible = True

                    ' Five columns are shown: fixed 60, 80, 80 and 80, then one sized from
                    ' pDgv.Width minus four widths read by name and 3 pixels. The first also has
                    ' its data cells centred.
                    Case ResourceStringLoaderSix.DecodeString(1659155295, 1721564302, 2006884027)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1272732418, 1721540166, 2006884077)).Width = 60
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(410336180, 1721540188, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(965264439, 1721540274, 2006884077)).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1102283026, 1721540250, 2006884051)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1969207454, 1721540290, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(403662232, 1721538856, 2006884061)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1943716106, 1721538830, 2006884061)).Visible = True
                        ' The last fixed 80 is set here, before the remainder formula two lines
                        ' below reads widths by name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2081718032, 1721538932, 2006884061)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(77206806, 1721538906, 2006884061)).Visible = True
                        ' The remainder subtracts four widths read here and 3 more pixels. Those
                        ' widths must already be assigned above for the result to reflect them.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1935198227, 1721539006, 2006884063)).Width = (pDgv.Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(639115029, 1721538964, 2006884077)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1303958400, 1721539068, 2006884051)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1660180553, 1721538594, 2006884061)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(487583984, 1721538568, 2006884061)).Width - 3)
                        ' The remainder column is made visible only after its width is set. If the
                        ' width line throws, this column stays as the hide-all loop left it,
                        ' hidden.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(309835204, 1721538668, 2006884063)).Visible = True

                    ' The eight fixed widths add up to 20 + 70 + 73 + 70 + 73 + 303 + 45 + 41 =
                    ' 695.
                    Case ResourceStringLoaderSix.DecodeString(1001673682, 1721564378, 2006884023)

                        ' Eight columns come back after this loop, and none of their widths
                        ' depends on the grid.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1929449730, 1721538626, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(197491621, 1721538648, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1058838574, 1721538688, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(546715485, 1721538792, 2006884051)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(886569071, 1721538766, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(808250391, 1721539380, 2006884061)).Width = 73
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2103662870, 1721539354, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1719218394, 1721539392, 2006884061)).Width = 70
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(708197063, 1721539492, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1050486399, 1721539464, 2006884063)).Width = 73
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1852973997, 1721539554, 2006884065)).Visible = True
                        ' 303 pixels is the widest of the eight widths, more than the 20, 45 and
                        ' 41 of the narrow columns combined.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1973034781, 1721539580, 2006884065)).Width = 303
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2074706140, 1721539108, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1986158303, 1721539084, 2006884051)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(205574677, 1721539170, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1635849270, 1721539192, 2006884077)).Width = 41

                    ' This branch only hides five columns. Everything else stays as the grid had
                    ' it.
                    Case ResourceStringLoaderSix.DecodeString(1026618017, 1721564986, 2006884059)

                        ' Each hide takes effect as soon as its line runs. If the third one
                        ' throws, the first two columns are already hidden and the last two keep
                        ' their previous state.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(738681034, 1721539166, 2006884061)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(569209452, 1721539262, 2006884059)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(708768993, 1721539212, 2006884085)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1749405256, 1721539224, 2006884087)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1738706836, 1721539296, 2006884083)).Visible = False

                    ' Only widths change here. Visibility is left entirely as it was.
                    Case ResourceStringLoaderSix.DecodeString(1276933945, 1721564952, 2006884069)

                        ' The four widths add up to 205 + 55 + 52 + 57 = 369. They apply even to
                        ' hidden columns, which show at these widths if a later layout makes them
                        ' visible without setting a width.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1488990824, 1721539318, 2006884077)).Width = 205
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1384259918, 1721539266, 2006884087)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(852951393, 1721539278, 2006884087)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(470770523, 1721539292, 2006884085)).Width = 57

                    ' The five fixed widths add up to 20 + 82 + 281 + 82 + 41 = 506.
                    Case ResourceStringLoaderSix.DecodeString(97406861, 1721565042, 2006884065)

                        ' Five columns come back after this loop, at fixed widths.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(927793979, 1721541938, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1089812253, 1721541896, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(728052767, 1721541996, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1861268317, 1721541968, 2006884063)).Width = 82
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1560814068, 1721542054, 2006884077)).Visible = True
                        ' At 281 pixels this is the widest of the five, and the two 82s around it
                        ' take 164 together.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(784203099, 1721542076, 2006884077)).Width = 281
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2116680418, 1721542042, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2013131833, 1721542136, 2006884069)).Width = 82
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1222405141, 1721542104, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1605257366, 1721541688, 2006884059)).Width = 41

                    ' Two columns come back after the hide-all: one fixed at 65 and one sized from
                    ' what is left.
                    Case ResourceStringLoaderSix.DecodeString(1265566175, 1721565004, 2006884065)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(504379479, 1721541650, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1509039263, 1721541740, 2006884065)).Width = 65
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1127904878, 1721541702, 2006884065)).Visible = True
                        ' The 3 is taken before the single subtracted width. With that width at
                        ' 65, a 500-pixel grid gives 432.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1269956221, 1721541792, 2006884065)).Width = (pDgv.Width - 3 - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1086890430, 1721541818, 2006884065)).Width)

                    ' The seven widths add up to 41 + 5 × 83 + 42 = 498.
                    Case ResourceStringLoaderSix.DecodeString(619796867, 1721565016, 2006884087)

                        ' Seven columns come back after this loop, and none of their widths
                        ' depends on the grid.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(446654616, 1721541776, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(647137310, 1721541862, 2006884077)).Width = 41
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1003895149, 1721541870, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2109268398, 1721541878, 2006884083)).Width = 83
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1319762738, 1721541886, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1603372582, 1721541830, 2006884083)).Width = 83
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1101857648, 1721541838, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1736734051, 1721541846, 2006884083)).Width = 83
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(158992480, 1721541854, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(953596578, 1721542438, 2006884083)).Width = 83
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1521450972, 1721542446, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1442025006, 1721542454, 2006884083)).Width = 83
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1000019065, 1721542402, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(730245119, 1721542414, 2006884087)).Width = 42

                    ' Three fixed widths, 85 + 91 + 154 = 330.
                    Case ResourceStringLoaderSix.DecodeString(394584445, 1721565104, 2006884067)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Three fixed widths follow, with the widest, 154, last.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(97444655, 1721542424, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1747622118, 1721542498, 2006884081)).Width = 85
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1129345743, 1721542476, 2006884049)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1066792955, 1721542582, 2006884049)).Width = 91
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1297575166, 1721542550, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1493350815, 1721542646, 2006884059)).Width = 154

                    ' Three fixed widths, 370 + 69 + 89 = 528.
                    Case ResourceStringLoaderSix.DecodeString(1746052032, 1721565082, 2006884049)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1517440128, 1721542604, 2006884077)).Visible = True
                        ' 370 pixels here is more than the other two together, 69 + 89 = 158.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1048936700, 1721542178, 2006884077)).Width = 370
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1737947687, 1721542190, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(209925479, 1721542202, 2006884087)).Width = 69
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1439745752, 1721542152, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(396811693, 1721542166, 2006884085)).Width = 89

                    ' The six widths add up to 72 + 80 + 72 + 80 + 46 + 214 = 564. Every visible
                    ' column is made NotSortable, so rows stay in the order the data source
                    ' provides and header clicks have no effect.
                    Case ResourceStringLoaderSix.DecodeString(382250334, 1721565176, 2006884069)

                        ' Six columns come back after this loop, each with a width, a Visible line
                        ' and a SortMode.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' For each column the order is Width, then Visible, then SortMode. None of
                        ' the three depends on the others, so the order does not change the
                        ' result.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1790370929, 1721542248, 2006884073)).Width = 72
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1657914626, 1721542266, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(929928460, 1721542220, 2006884073)).SortMode = DataGridViewColumnSortMode.NotSortable
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2084576584, 1721542304, 2006884079)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1137873319, 1721542324, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(539599316, 1721542280, 2006884079)).SortMode = DataGridViewColumnSortMode.NotSortable
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1549517641, 1721542300, 2006884079)).Width = 72
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(257739309, 1721542384, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2101458810, 1721542340, 2006884079)).SortMode = DataGridViewColumnSortMode.NotSortable
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1123463670, 1721542362, 2006884077)).Width = 80
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1785826332, 1721540912, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2136560971, 1721540870, 2006884077)).SortMode = DataGridViewColumnSortMode.NotSortable
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(199636527, 1721540882, 2006884087)).Width = 46
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(14258439, 1721540894, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(936049540, 1721540970, 2006884087)).SortMode = DataGridViewColumnSortMode.NotSortable
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1172456147, 1721540928, 2006884077)).Width = 214
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(57014222, 1721540950, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(789343414, 1721541036, 2006884077)).SortMode = DataGridViewColumnSortMode.NotSortable

                    ' The six fixed widths add up to 20 + 109 + 198 + 52 + 52 + 302 = 733.
                    Case ResourceStringLoaderSix.DecodeString(1870172990, 1721565128, 2006884075)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Six columns come back below. The 302-pixel one is the widest.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(51778601, 1721540994, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1561036134, 1721541016, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(794138973, 1721541104, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(992582524, 1721541064, 2006884067)).Width = 109
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(338391141, 1721541076, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(764484816, 1721540640, 2006884087)).Width = 198
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(903812333, 1721540612, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1112272752, 1721540712, 2006884063)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1257167217, 1721540680, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1318486264, 1721540776, 2006884059)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(916630169, 1721540738, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(828104384, 1721540764, 2006884065)).Width = 302

                    ' Three columns are shown. The third is sized from pDgv.Width minus the two
                    ' widths read on its line, with no extra pixels held back, unlike the layouts
                    ' that subtract 3.
                    Case ResourceStringLoaderSix.DecodeString(2057895511, 1721564710, 2006884069)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1108244675, 1721540850, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1287816380, 1721540808, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(329217063, 1721540826, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(856354863, 1721541420, 2006884073)).Width = 150
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(972314235, 1721541382, 2006884065)).Visible = True
                        ' The two widths subtracted are read on this line. With 20 and 150, a
                        ' 600-pixel grid leaves 430.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1593654731, 1721541472, 2006884065)).Width = (pDgv.Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(49150208, 1721541494, 2006884077)).Width - pDgv.Columns(ResourceStringLoaderSix.DecodeString(1935327613, 1721541448, 2006884073)).Width)

                    ' The four fixed widths add up to 20 + 150 + 255 + 180 = 605.
                    Case ResourceStringLoaderSix.DecodeString(1608562218, 1721564678, 2006884059)

                        ' Four columns come back after this loop, at fixed widths.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(22669351, 1721541470, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(121132347, 1721541556, 2006884077)).Width = 20
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1233146434, 1721541530, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(7072905, 1721541568, 2006884061)).Width = 150
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(204800046, 1721541154, 2006884057)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1937707591, 1721541124, 2006884057)).Width = 255
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2135357061, 1721541242, 2006884045)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1604995311, 1721541296, 2006884045)).Width = 180

                    ' Two columns are shown. The second is pDgv.Width less a constant, so on a
                    ' 1000-pixel grid it gets 947 whatever the first column's width is.
                    Case ResourceStringLoaderSix.DecodeString(182157232, 1721564698, 2006884079)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1532666942, 1721541248, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2126186301, 1721541264, 2006884075)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1092516677, 1721541350, 2006884077)).Visible = True
                        ' The fixed 53 is subtracted directly, not read from the other column. On
                        ' a 400-pixel grid this gives 347, and together with the 50 above the pair
                        ' fills 397.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(731527279, 1721541372, 2006884077)).Width = (pDgv.Width - 53)

                    ' The four fixed widths add up to 45 + 210 + 45 + 120 = 420.
                    Case ResourceStringLoaderSix.DecodeString(777153603, 1721564750, 2006884047)

                        ' Four columns come back after this loop, at fixed widths.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(156934387, 1721541320, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(52048948, 1721541332, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(852031697, 1721543972, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(250969549, 1721543988, 2006884075)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1614187663, 1721543994, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1293974975, 1721543936, 2006884093)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(441040923, 1721543960, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(282348867, 1721544048, 2006884067)).Width = 120

                    ' Three fixed widths, 45 + 210 + 45 = 300.
                    Case ResourceStringLoaderSix.DecodeString(711656056, 1721564848, 2006884057)

                        ' Three columns come back after this loop, at fixed widths.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(371203579, 1721544060, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(733067416, 1721544008, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(250557890, 1721544024, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1331778777, 1721544104, 2006884075)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1984821737, 1721544110, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(552728150, 1721544116, 2006884093)).Width = 45

                    ' No hide-all. One column is hidden and five are shown with 42 + 212 + 45 + 90
                    ' + 56 = 445 pixels, while unlisted columns keep their state.
                    Case ResourceStringLoaderSix.DecodeString(1318810396, 1721564824, 2006884051)

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(485000459, 1721544072, 2006884079)).Visible = False
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(4015575, 1721544078, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1972297572, 1721544084, 2006884093)).Width = 42
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(231185691, 1721544164, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1478481783, 1721544180, 2006884075)).Width = 212
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1584280604, 1721544128, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1443085325, 1721544140, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1933924748, 1721543712, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(162358201, 1721543732, 2006884079)).Width = 90
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(526766029, 1721543680, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(91996257, 1721543692, 2006884087)).Width = 56

                    ' The four widths add up to 52 + 222 + 67 + 188 = 529.
                    Case ResourceStringLoaderSix.DecodeString(184878361, 1721564884, 2006884039)

                        ' Four columns come back after this loop with fixed widths. The next
                        ' layout repeats these same four numbers.
                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1979803423, 1721543698, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(802478057, 1721543704, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1241412531, 1721543784, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1742777190, 1721543800, 2006884075)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1702523803, 1721543760, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1418094303, 1721543848, 2006884067)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(844155905, 1721543864, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2004686471, 1721543816, 2006884075)).Width = 188

                    ' The same four widths, 529 pixels, plus the two captions set by position
                    ' below.
                    Case ResourceStringLoaderSix.DecodeString(5432108, 1721563418, 2006884029)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1182098869, 1721543822, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(953587301, 1721543828, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(947666712, 1721543908, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(931466049, 1721543924, 2006884075)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(782439001, 1721543890, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1716997237, 1721544496, 2006884069)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(948530364, 1721544458, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1474704149, 1721544548, 2006884065)).Width = 188
                        ' Headers 2 and 6 are set by index, not by name. They retitle whatever
                        ' column is at those positions in Columns, even a hidden one, and follow
                        ' any change in the order the columns are created. A grid with fewer than
                        ' seven columns throws ArgumentOutOfRangeException here, which ends in the
                        ' handler.
                        pDgv.Columns(2).HeaderText = ResourceStringLoaderSix.DecodeString(845837379, 1721544558, 2006884081)
                        pDgv.Columns(6).HeaderText = ResourceStringLoaderSix.DecodeString(220551231, 1721544518, 2006884067)

                    ' The five widths add up to 52 + 52 + 222 + 67 + 188 = 581.
                    Case ResourceStringLoaderSix.DecodeString(1698134941, 1721563482, 2006884027)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1904216723, 1721544534, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2098946619, 1721544614, 2006884075)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(897668593, 1721544620, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1375081179, 1721544626, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(310843082, 1721544578, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1676690628, 1721544594, 2006884075)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1034707769, 1721544682, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(464256436, 1721544642, 2006884067)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1231539659, 1721544658, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1267798641, 1721544226, 2006884075)).Width = 188

                    ' The same five widths as the layout above, 581 pixels, followed by captions
                    ' set by position at indexes 2 and 6.
                    Case ResourceStringLoaderSix.DecodeString(1415768372, 1721563620, 2006884017)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(521556766, 1721544242, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1217027287, 1721544194, 2006884075)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1756788779, 1721544200, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1646080515, 1721544206, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(63489381, 1721544222, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(370364761, 1721544302, 2006884075)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(553851446, 1721544268, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(791980841, 1721544362, 2006884069)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(146092642, 1721544324, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1841660113, 1721544350, 2006884065)).Width = 188
                        ' The same index-based retitling applies here. Positions 2 and 6 must
                        ' exist and must be the columns these captions are meant for.
                        pDgv.Columns(2).HeaderText = ResourceStringLoaderSix.DecodeString(2059449573, 1721544424, 2006884081)
                        pDgv.Columns(6).HeaderText = ResourceStringLoaderSix.DecodeString(1119650942, 1721544384, 2006884067)

                    ' The four widths add up to 52 + 52 + 67 + 188 = 359.
                    Case ResourceStringLoaderSix.DecodeString(154501464, 1721563188, 2006884011)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' The four widths here leave out the 222 used by the layouts above, which
                        ' is why the total drops to 359.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(579688139, 1721544400, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1517153181, 1721542944, 2006884075)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1857998326, 1721542950, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(485740143, 1721542956, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1499859714, 1721542916, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1734666179, 1721542940, 2006884067)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(918526958, 1721543020, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1033938960, 1721543036, 2006884075)).Width = 188

                    ' Four widths totalling 359, then captions at positions 2 and 6 as in the
                    ' layouts above. A grid with fewer than seven columns fails on the first
                    ' caption line.
                    Case ResourceStringLoaderSix.DecodeString(153960015, 1721563214, 2006884001)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1294608570, 1721542988, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(352011880, 1721543004, 2006884075)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2014370326, 1721543074, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(91656421, 1721543080, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1430606991, 1721543046, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2041303653, 1721543140, 2006884069)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1913671821, 1721543166, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2123317248, 1721543128, 2006884065)).Width = 188
                        ' The same index-based retitling applies here. Positions 2 and 6 must
                        ' exist and must be the columns these captions are meant for.
                        pDgv.Columns(2).HeaderText = ResourceStringLoaderSix.DecodeString(897991109, 1721542690, 2006884081)
                        pDgv.Columns(6).HeaderText = ResourceStringLoaderSix.DecodeString(992896227, 1721542714, 2006884067)

                    ' Three widths, 52 + 67 + 188 = 307.
                    Case ResourceStringLoaderSix.DecodeString(1986228038, 1721563294, 2006884011)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Three columns come back after the hide-all, with 52, 67 and 188 pixels.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(706964741, 1721542656, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(113371570, 1721542662, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1891118091, 1721542686, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1046176799, 1721542774, 2006884067)).Width = 67
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1751499606, 1721542726, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(262762617, 1721542742, 2006884075)).Width = 188

                    ' The five widths add up to 52 + 222 + 52 + 222 + 188 = 736.
                    Case ResourceStringLoaderSix.DecodeString(824386794, 1721563350, 2006884035)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' 52 and 222 each appear twice here, each time on a different decoded
                        ' name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2119149447, 1721542748, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(945359208, 1721542818, 2006884093)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1952919639, 1721542834, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1055256442, 1721542786, 2006884075)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2105358168, 1721542798, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(792614436, 1721542810, 2006884087)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(90486963, 1721542896, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1426067876, 1721542854, 2006884077)).Width = 222
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1762733015, 1721542870, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1816174700, 1721543462, 2006884075)).Width = 188

                    ' The six widths add up to 45 + 195 + 50 + 140 + 252 + 154 = 836.
                    Case ResourceStringLoaderSix.DecodeString(1001437896, 1721563948, 2006884077)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Six columns come back after the hide-all, all with fixed widths.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(474511186, 1721543474, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1092413361, 1721543486, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1777898537, 1721543438, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1635817922, 1721543454, 2006884075)).Width = 195
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1168501498, 1721543524, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(21663601, 1721543530, 2006884093)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2079761461, 1721543550, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1621441280, 1721543506, 2006884079)).Width = 140
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(595048770, 1721543594, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(787568034, 1721543554, 2006884067)).Width = 252
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(834571778, 1721543572, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(7921404, 1721543654, 2006884073)).Width = 154

                    ' These six widths also total 836: 60 + 230 + 140 + 52 + 200 + 154.
                    Case ResourceStringLoaderSix.DecodeString(1754066918, 1721563922, 2006884061)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' These six widths share 140 and 154 with the layout above but replace its
                        ' other four numbers.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1173453502, 1721543666, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1588933775, 1721543678, 2006884087)).Width = 60
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1852997510, 1721543630, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1174081629, 1721543646, 2006884075)).Width = 230
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(904511488, 1721543218, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1955900896, 1721543174, 2006884079)).Width = 140
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(406901579, 1721543186, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(224174478, 1721543198, 2006884087)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(142239640, 1721543284, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(407932776, 1721543242, 2006884077)).Width = 200
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1107791872, 1721543260, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(826056941, 1721543342, 2006884073)).Width = 154

                    ' These seven widths also come to 836: 45 + 195 + 50 + 140 + 52 + 200 + 154.
                    Case ResourceStringLoaderSix.DecodeString(1740816459, 1721564068, 2006884009)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Seven columns come back here, each with a fixed width.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(670673279, 1721543354, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1166095562, 1721543302, 2006884087)).Width = 45
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1328854023, 1721543318, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1261141718, 1721543398, 2006884075)).Width = 195
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1203806823, 1721543404, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1462018251, 1721543410, 2006884093)).Width = 50
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(477616857, 1721543366, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1398057831, 1721543386, 2006884079)).Width = 140
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1819586708, 1721546022, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1907462267, 1721546034, 2006884087)).Width = 52
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1910229030, 1721545992, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(990482753, 1721546014, 2006884077)).Width = 200
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(487429011, 1721546096, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(16073496, 1721546050, 2006884073)).Width = 154

                    ' Only one of the shown columns gets a width. The others keep whatever width
                    ' they already had.
                    Case ResourceStringLoaderSix.DecodeString(989687250, 1721564056, 2006884047)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Twelve columns are switched on after the hide-all, and only the second
                        ' gets a width. The widths of the rest depend on what the grid had before
                        ' the call.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1228526486, 1721546062, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1844019075, 1721546078, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1788561423, 1721546158, 2006884075)).Width = 230
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(599347921, 1721546164, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1899049658, 1721546124, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(367432356, 1721546136, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1717621273, 1721546208, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2093092401, 1721546230, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(660963168, 1721546192, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(437692328, 1721546206, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(545926942, 1721545728, 2006884057)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(465082509, 1721545750, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1574451234, 1721545842, 2006884071)).Visible = True

                    ' Three fixed widths, 55 + 235 + 42 = 332.
                    Case ResourceStringLoaderSix.DecodeString(2105417478, 1721564154, 2006884057)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Three columns come back after the hide-all, with fixed widths.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2018595935, 1721545854, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1339292633, 1721545802, 2006884087)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1006673337, 1721545818, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(125793173, 1721545898, 2006884075)).Width = 235
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(883523142, 1721545904, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(597931972, 1721545910, 2006884093)).Width = 42

                    ' Three fixed widths, 410 + 85 + 85 = 580.
                    Case ResourceStringLoaderSix.DecodeString(1303798927, 1721564110, 2006884079)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' 410 pixels is more than twice the other two together, 85 + 85 = 170.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(763586190, 1721545868, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1274223145, 1721545954, 2006884077)).Width = 410
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1951989598, 1721545978, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1438567879, 1721545938, 2006884067)).Width = 85
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(253177718, 1721546534, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1842958116, 1721546554, 2006884079)).Width = 85

                    ' Three fixed widths, 55 + 255 + 55 = 365.
                    Case ResourceStringLoaderSix.DecodeString(460188200, 1721563702, 2006884051)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        ' Three fixed widths, the outer two at 55 and the middle at 255.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2065935051, 1721546502, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(492644629, 1721546514, 2006884087)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2124718958, 1721546594, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(666906595, 1721546610, 2006884075)).Width = 255
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1137817837, 1721546616, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(306617701, 1721546622, 2006884093)).Width = 55

                    ' Seven columns are shown. One sizes itself to its content, one fills the
                    ' leftover space, and the other five get 55, 210 and three times 153, 724
                    ' pixels in all. Two columns are then moved to the front.
                    Case ResourceStringLoaderSix.DecodeString(2085528076, 1721563718, 2006884011)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1770221011, 1721546570, 2006884087)).Visible = True
                        ' With AllCells, the width follows the content of every cell in the
                        ' column, header included, and is recalculated as the data changes. That
                        ' is why no Width is assigned to this column.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(104786460, 1721546582, 2006884087)).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(676281200, 1721546588, 2006884093)).Visible = True
                        ' The 55, 210 and three 153-pixel widths are fixed, so the Fill column set
                        ' below is the one that absorbs any change in the grid's size.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(375440141, 1721546658, 2006884093)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(244943958, 1721546670, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1624931450, 1721546682, 2006884087)).Width = 210
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1987876960, 1721546648, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2005191933, 1721546742, 2006884069)).Width = 153
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1328285979, 1721546708, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(70961326, 1721546290, 2006884069)).Width = 153
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1215791707, 1721546250, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(325383510, 1721546338, 2006884067)).Width = 153
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2053653272, 1721546350, 2006884087)).Visible = True
                        ' A Fill column takes whatever display width the other columns leave and
                        ' is resized together with the grid. This differs from the layouts that
                        ' compute a remainder from pDgv.Width once.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(835022618, 1721546362, 2006884087)).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ' The two DisplayIndex assignments must stay in this order. Putting the
                        ' first column at 0 and then the second at 1 leaves both in front. Done
                        ' the other way round, moving a column from further right to 0 would push
                        ' the one already placed at 1 over to 2.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(170340441, 1721546310, 2006884087)).DisplayIndex = 0
                        ' If the previous DisplayIndex line throws, this one never runs and
                        ' neither column reaches position 1.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1775045824, 1721546316, 2006884093)).DisplayIndex = 1

                    ' Two columns are shown, one at 55 pixels and one set to Fill. Both are then
                    ' moved to the front and given new captions.
                    Case ResourceStringLoaderSix.DecodeString(238649384, 1721563832, 2006884041)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1347405089, 1721546322, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1802898819, 1721546328, 2006884093)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1790157130, 1721546404, 2006884087)).Visible = True
                        ' Fill makes this column absorb the space left by the 55-pixel column and
                        ' track later resizes of the grid.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(436996634, 1721546416, 2006884087)).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        ' As above, setting 0 before 1 is what leaves both columns at the front.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(715629657, 1721546422, 2006884093)).DisplayIndex = 0
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1242971239, 1721546370, 2006884087)).DisplayIndex = 1
                        ' Captions only. Both columns are still looked up by Name.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2059517154, 1721546376, 2006884093)).HeaderText = ResourceStringLoaderSix.DecodeString(331332959, 1721546382, 2006884093)
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(103273937, 1721546394, 2006884087)).HeaderText = ResourceStringLoaderSix.DecodeString(1426967844, 1721546488, 2006884069)

                    ' Same shape as the layout above, but with a fixed 255 where that one uses
                    ' Fill, so the second column does not follow later resizes.
                    Case ResourceStringLoaderSix.DecodeString(329385839, 1721563882, 2006884041)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(888702903, 1721546494, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1890790404, 1721546436, 2006884093)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(238076005, 1721546448, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(998890125, 1721546460, 2006884087)).Width = 255
                        ' Setting 0 and then 1 keeps both columns at the front; reversing the two
                        ' lines would push the first one placed to position 2.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1159781882, 1721544994, 2006884093)).DisplayIndex = 0
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1874645854, 1721545006, 2006884087)).DisplayIndex = 1
                        ' The captions are replaced after the DisplayIndex moves. If a lookup here
                        ' fails, the columns stay moved but keep their old captions.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(289878917, 1721545012, 2006884093)).HeaderText = ResourceStringLoaderSix.DecodeString(1057237494, 1721545018, 2006884093)
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1003117927, 1721544966, 2006884087)).HeaderText = ResourceStringLoaderSix.DecodeString(1331333657, 1721545060, 2006884069)

                    ' Two columns, one at 55 pixels and one set to Fill. No DisplayIndex or
                    ' caption changes, so they appear in the grid's existing order.
                    Case ResourceStringLoaderSix.DecodeString(493005815, 1721563854, 2006884063)

                        For i = 0 To vUltimaColumna
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1814038064, 1721545066, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1931106482, 1721545072, 2006884093)).Width = 55
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(298632878, 1721545082, 2006884081)).Visible = True
                        ' As above, Fill lets this column take the width the 55-pixel column
                        ' leaves and follow later resizes.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1077509174, 1721545028, 2006884081)).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                    ' Only one column is switched back on, with no width set, so it keeps the
                    ' width it had before the call.
                    Case ResourceStringLoaderSix.DecodeString(1941229834, 1721563866, 2006884087)

                        ' Writing ColumnCount - 1 here gives the same bound as vUltimaColumna, since no
                        ' column has been added or removed.
                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2013707490, 1721545038, 2006884081)).Visible = True

                    ' As in the layout above, one column ends visible at its current width and
                    ' everything else is hidden.
                    Case ResourceStringLoaderSix.DecodeString(668591775, 1721533710, 2006884047)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(952886738, 1721545052, 2006884085)).Visible = True

                    ' After the hide-all, one column is shown at a fixed width.
                    Case ResourceStringLoaderSix.DecodeString(425134360, 1721533818, 2006884055)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1463596414, 1721545128, 2006884087)).Visible = True
                        ' The one visible column gets a fixed 282 pixels, whatever the grid's
                        ' width.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1104143551, 1721545140, 2006884087)).Width = 282

                    ' A key that matches no label leaves every column as it was. The refresh below
                    ' still runs.
                    Case Else

                End Select

            ElseIf pSistema = ini_Ad.NombreDelSistemaDeNominas Then

                ' The key is matched as in the other system, top to bottom against each label.
                ' There is no Case Else, and an unmatched key changes nothing.
                Select Case pTipoConfig.ToUpper
                    ' This system's hide loops use pDgv.ColumnCount - 1 directly, because
                    ' vUltimaColumna is declared inside the other system's branch and is not in
                    ' scope here.
                    Case ResourceStringLoaderSix.DecodeString(70620858, 1721545092, 2006884075)

                        ' Hide-all first, so only the columns listed below end up visible in this
                        ' layout.
                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        ' This single column is the only one visible in this layout, and the width
                        ' formula below is the only one in this system.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1238758274, 1721545628, 2006884087)).Visible = True
                        ' Unlike the other remainders, this one subtracts RowHeadersWidth and 8
                        ' more pixels. With a 600-pixel grid and 40-pixel row headers the column
                        ' gets 552.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2112355655, 1721545704, 2006884087)).Width = (pDgv.Width - pDgv.RowHeadersWidth - 8)

                    ' This layout switches on twenty-five columns and sets no other property.
                    Case ResourceStringLoaderSix.DecodeString(1426428514, 1721545110, 2006884073)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        ' This layout only switches columns on. Widths stay as the designer, the
                        ' binding or an earlier call left them.
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(747630107, 1721545716, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(925260739, 1721545664, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(266815110, 1721545694, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1698126343, 1721545276, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1976902593, 1721545236, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1756474762, 1721545312, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1931606641, 1721545334, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1764411080, 1721545280, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(792693479, 1721545310, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(808493188, 1721545382, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2132473485, 1721545392, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2095213498, 1721545402, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2121107390, 1721545374, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1080374552, 1721545444, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(674036864, 1721545462, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(28144017, 1721548064, 2006884049)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1953144869, 1721548092, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(421265888, 1721548052, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(590742890, 1721548144, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1048835381, 1721548098, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1592432903, 1721548116, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1261800128, 1721548202, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2086169708, 1721548220, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1201781598, 1721548184, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2075542216, 1721548282, 2006884057)).Visible = True

                    ' Six columns become visible. Like every layout in this system except the
                    ' first, it assigns no width.
                    Case ResourceStringLoaderSix.DecodeString(1078057017, 1721545168, 2006884033)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1444593275, 1721548230, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(512849617, 1721548242, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(114082679, 1721547824, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(63594568, 1721547790, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1736544832, 1721547878, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1542774665, 1721547890, 2006884087)).Visible = True

                    ' Four columns become visible. If any name fails to match, the ones before it
                    ' stay shown and the rest stay hidden.
                    Case ResourceStringLoaderSix.DecodeString(445314552, 1721544754, 2006884057)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(514225341, 1721547898, 2006884083)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1580404315, 1721547870, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1814526954, 1721547954, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1756354693, 1721547914, 2006884067)).Visible = True

                    ' Three columns become visible and nothing else is changed.
                    Case ResourceStringLoaderSix.DecodeString(118995582, 1721544732, 2006884049)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(400512009, 1721547926, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1009631937, 1721548012, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(523352848, 1721547986, 2006884061)).Visible = True

                    ' Six columns become visible. Their screen order is the grid's display order,
                    ' since no DisplayIndex is set.
                    Case ResourceStringLoaderSix.DecodeString(551136354, 1721544822, 2006884065)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1563178159, 1721548590, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(29425303, 1721548562, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(954622058, 1721548650, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2010225966, 1721548610, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(268241444, 1721548626, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(64581550, 1721548722, 2006884059)).Visible = True

                    ' Two columns become visible. Because the hide-all runs first, a missing
                    ' second name leaves only the first one shown.
                    Case ResourceStringLoaderSix.DecodeString(2120336085, 1721544772, 2006884085)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1488856625, 1721548682, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(234686500, 1721548694, 2006884087)).Visible = True

                    ' Three columns become visible after the hide-all, at the widths they already
                    ' had.
                    Case ResourceStringLoaderSix.DecodeString(490913302, 1721544784, 2006884087)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2054162866, 1721548770, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1680535311, 1721548780, 2006884081)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1597768377, 1721548738, 2006884077)).Visible = True

                    ' Two columns become visible and nothing else is touched.
                    Case ResourceStringLoaderSix.DecodeString(1828438028, 1721544868, 2006884079)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(223476744, 1721548750, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(116287809, 1721548760, 2006884081)).Visible = True

                    ' Nine columns become visible, the most in this system after the
                    ' twenty-five-column layout.
                    Case ResourceStringLoaderSix.DecodeString(999533988, 1721544836, 2006884059)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(201873461, 1721548346, 2006884057)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1092963712, 1721548310, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1317258027, 1721548394, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(8402559, 1721548358, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2125498835, 1721548450, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1685647647, 1721548418, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1653492378, 1721548518, 2006884063)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1541657706, 1721548494, 2006884051)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1752963490, 1721547040, 2006884073)).Visible = True

                    ' Eight columns become visible. Captions, widths and sort settings stay as
                    ' they were.
                    Case ResourceStringLoaderSix.DecodeString(1757512750, 1721544852, 2006884075)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1409248620, 1721547066, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1384979886, 1721547024, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(125936932, 1721547106, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(364369886, 1721547112, 2006884093)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(445960545, 1721547132, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1902108656, 1721547084, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(593146540, 1721547170, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(324587070, 1721547186, 2006884075)).Visible = True

                    ' Seven columns become visible after every column is hidden.
                    Case ResourceStringLoaderSix.DecodeString(1255180293, 1721544934, 2006884073)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(252371797, 1721547150, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(786939919, 1721547236, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1954032876, 1721547260, 2006884067)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1440729273, 1721547210, 2006884085)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1285789928, 1721546794, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1272352825, 1721546772, 2006884049)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(646510354, 1721546852, 2006884075)).Visible = True

                    ' Five columns become visible, each through its own DecodeString lookup.
                    Case ResourceStringLoaderSix.DecodeString(740210539, 1721544896, 2006884065)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(955354800, 1721546864, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1667454433, 1721546822, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(996023481, 1721546842, 2006884079)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(61523750, 1721546918, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(2082429024, 1721546936, 2006884073)).Visible = True

                    ' Eight columns become visible, and they appear in the grid's existing display
                    ' order.
                    Case ResourceStringLoaderSix.DecodeString(2146041975, 1721545510, 2006884061)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(421369579, 1721546894, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(185312627, 1721546976, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(852959187, 1721547002, 2006884065)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1624687779, 1721546970, 2006884059)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1387441005, 1721547562, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(520547900, 1721547526, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(695932259, 1721547624, 2006884057)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1477476922, 1721547646, 2006884077)).Visible = True

                    ' Two columns become visible after the hide-all.
                    Case ResourceStringLoaderSix.DecodeString(536894093, 1721545482, 2006884063)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(637864150, 1721547594, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1363148077, 1721547694, 2006884063)).Visible = True

                    ' Only one column remains visible. If that name is missing, the lookup throws
                    ' after every column has already been hidden, and the grid stays empty until
                    ' another layout runs.
                    Case ResourceStringLoaderSix.DecodeString(2044957747, 1721545590, 2006884055)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(523786059, 1721547706, 2006884087)).Visible = True

                    ' Eight columns become visible after the hide-all, at the widths they already
                    ' had.
                    Case ResourceStringLoaderSix.DecodeString(194952062, 1721545632, 2006884049)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1260597472, 1721547654, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(193610399, 1721547748, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1128959557, 1721547714, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(840716674, 1721547732, 2006884073)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(955520587, 1721547312, 2006884071)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1229744813, 1721547286, 2006884061)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1239129816, 1721547372, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1706183962, 1721547388, 2006884075)).Visible = True

                    ' Seven columns become visible, the last layout of this system.
                    Case ResourceStringLoaderSix.DecodeString(167253520, 1721545616, 2006884043)

                        For i = 0 To pDgv.ColumnCount - 1
                            pDgv.Columns(i).Visible = False
                        Next

                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(99494949, 1721547336, 2006884087)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(546808666, 1721547430, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(973660523, 1721547396, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1455117133, 1721547490, 2006884069)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(680420190, 1721547512, 2006884077)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(1420657662, 1721547464, 2006884075)).Visible = True
                        pDgv.Columns(ResourceStringLoaderSix.DecodeString(841470944, 1721547486, 2006884077)).Visible = True

                End Select

            End If

            ' This is reached only when no step threw. After a failure the grid is not refreshed
            ' here.
            pDgv.Refresh()
            ' Refresh invalidates the grid and repaints it at once. Update then paints any region
            ' still marked invalid, so the new layout is on screen before the sub returns.
            pDgv.Update()

        Catch ex As Exception
            ' The exception is handed to LanzarFormaDeExcepciones with a fixed label and is not
            ' rethrown. Whatever column settings were applied before the failure remain on the
            ' grid.
            LanzarFormaDeExcepciones(ex, "Module1 - MtbLoadXML")

        End Try

    End Sub

End Module
End Namespace
